// Stand-in for AutoCAD's managed API (ApplicationServices, EditorInput), not AutoCAD itself:
// the host sets the active document; the plug-ins read it.
using Autodesk.AutoCAD.DatabaseServices;

namespace Autodesk.AutoCAD.ApplicationServices
{
    public static class Application
    {
        public static DocumentCollection DocumentManager { get; } = new DocumentCollection();
    }

    public class DocumentCollection
    {
        public Document MdiActiveDocument { get; set; }
    }

    public class Document
    {
        public Document(Database database) { Database = database; }
        public Database Database { get; }
    }
}

namespace Autodesk.AutoCAD.EditorInput
{
    public class Editor { }
}
