' Handles the LNV command, which scans the current space of the active drawing and writes a list
' of furniture parts to listaelementos.txt in the application's directory, one line per part with
' each value in single quotes and separated by commas. 3D solids are listed when their DOMUS
' extended data names a known part, with sizes from their bounding box. Block references are
' listed from their attributes when they carry a code. The drawing's file name goes to
' projetoatual.txt only after the scan ends, and both files are made anew on each run.
Imports System.IO
Imports System.Linq
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.GraphicsSystem

Public Class ListarEntidades
    ''' <summary>
    ''' Both output files are deleted and created again, so each run leaves only this run's
    ''' entities. Nothing catches errors: an exception, such as an attribute that is not a number,
    ''' leaves the transaction uncommitted and projetoatual.txt empty, and leaves the command once
    ''' the Finally has closed the writers.
    ''' </summary>
    <CommandMethod("LNV")> Public Sub Entidades()
        If File.Exists( _
My.Application.Info.DirectoryPath & "\listaelementos.txt") Then
            File.Delete( _
        My.Application.Info.DirectoryPath & "\listaelementos.txt")
        End If
        Dim listaElementos As New System.IO.StreamWriter _
            (My.Application.Info.DirectoryPath & "\listaelementos.txt")

        Dim width, height, depth As Double
        width = 0 : height = 0 : depth = 0

        Dim myText As String = Nothing

        Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database
        ' Only the name without its directory is kept, and it is written only after a full scan.
        Dim arquivoaberto As String = Path.GetFileName(db.OriginalFileName)
        If File.Exists _
         (My.Application.Info.DirectoryPath & "\projetoatual.txt") Then
            File.Delete _
               (My.Application.Info.DirectoryPath & "\projetoatual.txt")
        End If
        Dim projetoAtual As New System.IO.StreamWriter _
            (My.Application.Info.DirectoryPath & "\projetoatual.txt")

        Try
            Using tr As Transaction = db.TransactionManager.StartTransaction()

                Dim btr As BlockTableRecord = CType(tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite), BlockTableRecord)
                ' Each entity is opened read-only inside the one transaction; those that are
                ' neither 3D solids nor block references are skipped.
                For Each acObjId As ObjectId In btr
                    Dim acEnt As Entity = tr.GetObject(acObjId, OpenMode.ForRead)

                    If TypeOf acEnt Is Autodesk.AutoCAD.DatabaseServices.Solid3d Then
                        Dim idstring As String = acEnt.Handle.ToString
                        Dim myLayer As String = acEnt.Layer
                        Dim Obj As Autodesk.AutoCAD.DatabaseServices.Solid3d = DirectCast(acEnt, Autodesk.AutoCAD.DatabaseServices.Solid3d)
                        Dim rb As ResultBuffer = Obj.XData
                        Dim nomeobj As String = ""
                        Dim subfabricamobiliario As String = ""
                        Dim array(3) As String : Dim arrayl As String = Nothing
                        Dim objetoDomus As Boolean = False

                        If Not IsNothing(rb) Then
                            ' XData groups are read in order: code 1001 holds an application name
                            ' and code 1000 a string. The flag is set on the DOMUS name and
                            ' cleared only after a listed part, so a later 1001 group of another
                            ' application leaves it set and its strings are read too.
                            For Each tpv As TypedValue In rb
                                If (Trim(tpv.TypeCode.ToString) = "1001") And (Trim(tpv.Value) = "DOMUS") Then
                                    objetoDomus = True
                                End If
                                If ((Trim(tpv.TypeCode.ToString) = "1000") And (objetoDomus = True)) Then
                                    ' Example: "TAMPO;tpi" gives nomeobj "TAMPO" and arrayl
                                    ' "IRREGtpi", and "PORTA;P01" gives arrayl "P01". A string
                                    ' with no ';' leaves arrayl as an earlier string of this solid
                                    ' set it, or Nothing, which joins into the line as empty.
                                    array = Split(tpv.Value, ";")
                                    nomeobj = array(0)
                                    If array.Count > 1 Then
                                        arrayl = array(1)
                                        ' The test trims, but the prefix goes on the untrimmed
                                        ' text, so " tpi" becomes "IRREG tpi".
                                        If Trim(arrayl) = "tpi" Then
                                            arrayl = "IRREG" & arrayl
                                        End If
                                    End If
                                    ' The match is case-sensitive: PAINEL and painel are both
                                    ' listed, while lateral, prateleira, topo and cc are listed
                                    ' only in lowercase. An unlisted name keeps the flag set, so
                                    ' the next 1000 string of this solid is tried.
                                    Select Case nomeobj
                                        Case "TAMPO"
                                            subfabricamobiliario = nomeobj
                                        Case "lateral"
                                            subfabricamobiliario = nomeobj
                                        Case "PORTA"
                                            subfabricamobiliario = nomeobj
                                        Case "GAVETA"
                                            subfabricamobiliario = nomeobj
                                        Case "prateleira"
                                            subfabricamobiliario = nomeobj
                                        Case "FUNDO"
                                            subfabricamobiliario = nomeobj
                                        Case "topo"
                                            subfabricamobiliario = nomeobj
                                        Case "BASE"
                                            subfabricamobiliario = nomeobj
                                        Case "BOLEADO"
                                            subfabricamobiliario = nomeobj
                                        Case "VIDRO"
                                            subfabricamobiliario = nomeobj
                                        Case "PAINEL"
                                            subfabricamobiliario = nomeobj
                                        Case "cc"
                                            subfabricamobiliario = nomeobj
                                        Case "painel"
                                            subfabricamobiliario = nomeobj
                                        Case Else
                                            subfabricamobiliario = ""
                                    End Select
                                    If subfabricamobiliario <> "" Then
                                        ' Bounds is the axis-aligned box in world coordinates. A
                                        ' solid without one writes no line, but the flag is still
                                        ' cleared below.
                                        Dim PM As Extents3d? = Obj.Bounds
                                        If (PM.HasValue) Then
                                            Dim ex As Extents3d = PM.Value
                                            Dim xmax As Double = ex.MaxPoint.X
                                            Dim ymax As Double = ex.MaxPoint.Y
                                            Dim zmax As Double = ex.MaxPoint.Z
                                            Dim xmin As Double = ex.MinPoint.X
                                            Dim ymin As Double = ex.MinPoint.Y
                                            Dim zmin As Double = ex.MinPoint.Z

                                            ' width is the X span, height the Y span and depth the
                                            ' Z span, and the line holds them as width, depth,
                                            ' height. Example: min (0,0,0) and max (600,18,720)
                                            ' write '600.00','720.00','18.00'. The "0.00" format
                                            ' uses the current culture, so the decimal separator
                                            ' inside the quotes can be a comma.
                                            width = xmax - xmin : height = ymax - ymin : depth = zmax - zmin
                                            myText = "'" & arrayl & "','" & width.ToString("0.00") & "','" & depth.ToString("0.00") & "','" & height.ToString("0.00") & "','" & nomeobj & "','" & myLayer & "','" & idstring & "'"
                                            listaElementos.WriteLine(myText)
                                        End If
                                        ' Clearing the flag ends the DOMUS group, so at most one
                                        ' line follows each DOMUS name.
                                        objetoDomus = False
                                    End If
                                End If
                            Next
                        End If
                        ' Caso seja um bloco
                    ElseIf LCase(acEnt.ToString) = LCase("Autodesk.AutoCAD.DatabaseServices.BlockReference") Then
                        ' Blocks are recognised by comparing ToString with the full type name,
                        ' ignoring case.
                        Dim idbloco As String = acEnt.Handle.ToString
                        Dim myLayer As String = acEnt.Layer
                        Dim Obj As Autodesk.AutoCAD.DatabaseServices.BlockReference = DirectCast(acEnt, Autodesk.AutoCAD.DatabaseServices.BlockReference)
                        Dim oAcCol As AttributeCollection = Obj.AttributeCollection
                        Dim codigo As String = Nothing
                        Dim nome As String = Nothing
                        ' A size this block lacks is 0, not the one the entity before it left.
                        width = 0 : height = 0 : depth = 0
                        ' Tags are matched only in all-uppercase or all-lowercase. LARGURA feeds
                        ' width, ALTURA feeds depth and PROFUNDIDADE feeds height, so the line's
                        ' size columns come out as LARGURA, ALTURA, PROFUNDIDADE. CType parses
                        ' with the current culture and throws on text that is not a number. A
                        ' repeated tag keeps its last value.
                        For Each ocAcObjId As ObjectId In oAcCol
                            Dim oAcAttRef As AttributeReference
                            oAcAttRef = tr.GetObject(ocAcObjId, OpenMode.ForRead)
                            If oAcAttRef.Tag = "NOME" Or oAcAttRef.Tag = "nome" Then
                                nome = oAcAttRef.TextString
                            ElseIf oAcAttRef.Tag = "CODIGO" Or oAcAttRef.Tag = "codigo" Then
                                codigo = oAcAttRef.TextString
                            ElseIf oAcAttRef.Tag = "LARGURA" Or oAcAttRef.Tag = "largura" Then
                                width = CType(oAcAttRef.TextString, Double)
                            ElseIf oAcAttRef.Tag = "ALTURA" Or oAcAttRef.Tag = "altura" Then
                                depth = CType(oAcAttRef.TextString, Double)
                            ElseIf oAcAttRef.Tag = "PROFUNDIDADE" Or oAcAttRef.Tag = "profundidade" Then
                                height = CType(oAcAttRef.TextString, Double)
                            End If
                        Next
                        ' A missing CODIGO leaves codigo Nothing, which equals "" here, so such blocks
                        ' are not listed. The columns are those of the solids: code first, name fifth.
                        If Not codigo = "" Then
                            ' Example: CODIGO "C10", LARGURA "450", ALTURA "700" and no
                            ' PROFUNDIDADE write 'C10','450.00','700.00','0.00', followed by the
                            ' name, layer and handle.
                            myText = "'" & codigo & "','" & width.ToString("0.00") & "','" & depth.ToString("0.00") & "','" & height.ToString("0.00") & "','" & nome & "','" & myLayer & "','" & idbloco & "'"
                            listaElementos.WriteLine(myText)
                        End If
                    End If
                Next
                ' This is reached only when every entity was processed without an error.
                projetoAtual.WriteLine(arquivoaberto)
                tr.Commit()
            End Using
        Finally
            ' Closing flushes what was written, also when the scan stops on an error; lines still
            ' buffered are not on disk before this.
            projetoAtual.Close()
            projetoAtual.Dispose()
            listaElementos.Close()
            listaElementos.Dispose()
        End Try
    End Sub
End Class
