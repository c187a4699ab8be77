-- The budget database's tables, as the table adapters, the grids and EditaMaterial use them.
CREATE TABLE [dbo].[Chapas] (
    [Codigo]      NCHAR (20)      NOT NULL PRIMARY KEY,
    [Descricao]   NCHAR (50)      NOT NULL,
    [Base]        DECIMAL (18, 2) NOT NULL,
    [Altura]      DECIMAL (18, 3) NOT NULL,
    [Espessura]   DECIMAL (18, 2) NOT NULL,
    [Preco]       DECIMAL (18, 2) NOT NULL,
    [Desperdicio] DECIMAL (18, 3) NULL
);

CREATE TABLE [dbo].[Revestimento] (
    [Codigo]      NCHAR (20)      NOT NULL PRIMARY KEY,
    [Descricao]   NCHAR (50)      NOT NULL,
    [Base]        DECIMAL (18, 2) NULL,
    [Altura]      DECIMAL (18, 2) NULL,
    [Preco]       DECIMAL (18, 2) NULL,
    [Sobremedida] DECIMAL (18, 2) NULL,
    [Veio]        NCHAR (10)      NULL
);

CREATE TABLE [dbo].[Fitas] (
    [Codigo]    NCHAR (20)      NOT NULL PRIMARY KEY,
    [Descricao] NCHAR (50)      NOT NULL,
    [Largura]   DECIMAL (18, 0) NOT NULL,
    [Espessura] DECIMAL (18, 2) NOT NULL,
    [Preco]     DECIMAL (18, 2) NOT NULL,
    [Sobras]    DECIMAL (18, 0) NULL
);

CREATE TABLE [dbo].[Outros] (
    [Codigo]    NCHAR (20)      NOT NULL PRIMARY KEY,
    [Descricao] NCHAR (50)      NOT NULL,
    [Preco]     DECIMAL (18, 2) NOT NULL
);

CREATE TABLE [dbo].[Pecas] (
    [NomeTabela]        NCHAR (50)      NULL,
    [tipo]              NCHAR (20)      NULL,
    [Peça]              NVARCHAR (50)   NULL,
    [NomePeca]          NCHAR (50)      NULL,
    [Movel]             NCHAR (50)      NULL,
    [EnderecoEspessura] INT             NULL,
    [Material]          NCHAR (30)      NULL,
    [Textura]           NCHAR (30)      NULL,
    [Valor]             DECIMAL (18, 2) NULL,
    [ValorCliente]      DECIMAL (18, 2) NULL,
    [Dimx]              DECIMAL (18, 2) NULL,
    [Dimy]              DECIMAL (18, 2) NULL,
    [Dimz]              DECIMAL (18, 2) NULL,
    [RevestimentoExt]   NCHAR (30)      NULL,
    [RevestimentoInt]   NCHAR (30)      NULL,
    [FitaEsq]           NCHAR (30)      NULL,
    [FitaAcima]         NCHAR (30)      NULL,
    [FitaDir]           NCHAR (30)      NULL,
    [FitaAbaixo]        NCHAR (30)      NULL,
    [Espessura]         DECIMAL (18, 0) NULL,
    [Base]              DECIMAL (18, 1) NULL,
    [Altura]            DECIMAL (18, 1) NULL,
    [Outros]            INT             NULL
);

-- Read by position: column 1 is the assembly (Conjunto), column 5 the flag Visivel.
CREATE TABLE [dbo].[ListaGeralPecas] (
    [NomeTabela] NCHAR (50) NULL,
    [Conjunto]   NCHAR (50) NULL,
    [peca]       NCHAR (50) NULL,
    [tipo]       NCHAR (20) NULL,
    [NomePeca]   NCHAR (50) NULL,
    [Visivel]    INT        NULL
);

CREATE TABLE [dbo].[OutrosEscolhidosTabelas] (
    [NomeTabela] NCHAR (50) NULL,
    [Codigo]     NCHAR (21) NULL,
    [TipoMovel]  NCHAR (20) NULL,
    [Descricao]  NCHAR (50) NULL,
    [Peca]       NCHAR (50) NULL,
    [NomePeca]   NCHAR (20) NULL,
    [Valor]      NCHAR (20) NULL,
    [Quantidade] NCHAR (20) NULL,
    [ValorTotal] NCHAR (21) NULL
);
