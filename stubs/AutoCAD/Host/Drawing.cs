// Part of the AutoCAD stand-in host: reads a drawing from a plain text file, one entity a line,
// into the in-memory database (the README describes the format):
//   solid HANDLE LAYER MINX,MINY,MINZ MAXX,MAXY,MAXZ [CODE=VALUE ...]   (or "none" for no bounds)
//   block HANDLE LAYER [TAG=VALUE ...]
//   KIND HANDLE LAYER                                                    (any other entity)
// Values with spaces are written in double quotes; lines starting with # are comments.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.Geometry;

static class Drawing
{
    public static Database Read(string path)
    {
        var db = new Database { OriginalFileName = Path.GetFullPath(path) };
        var tr = db.TransactionManager.StartTransaction();
        var space = (BlockTableRecord)tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite);
        foreach (string raw in File.ReadAllLines(path))
        {
            var fields = Regex.Matches(raw.Trim(), "(?:\"[^\"]*\"|[^\\s\"])+")
                              .Cast<Match>().Select(m => m.Value).ToList();
            if (fields.Count == 0 || fields[0].StartsWith("#")) continue;
            if (fields.Count < 3) throw new FormatException("entity needs kind, handle and layer: " + raw);
            Entity entity;
            int rest = 3;
            switch (fields[0].ToLowerInvariant())
            {
                case "solid":
                    var solid = new Solid3d();
                    if (fields.Count > 3 && fields[3] == "none") rest = 4;
                    else if (fields.Count > 4)
                    {
                        solid.Bounds = new Extents3d(Point(fields[3]), Point(fields[4]));
                        rest = 5;
                    }
                    var xdata = Pairs(fields.Skip(rest)).ToList();
                    if (xdata.Count > 0)
                        solid.XData = new ResultBuffer(xdata.Select(p => XValue(short.Parse(p.Key), p.Value)).ToArray());
                    entity = solid;
                    break;
                case "block":
                    entity = new BlockReference();
                    break;
                default:
                    entity = new Entity();
                    break;
            }
            entity.Handle = new Handle(Convert.ToInt64(fields[1], 16));
            entity.Layer = fields[2];
            space.AppendEntity(entity);
            if (entity is BlockReference block)
                foreach (var pair in Pairs(fields.Skip(rest)))
                    block.AttributeCollection.AppendAttribute(new AttributeReference { Tag = pair.Key, TextString = pair.Value, Layer = entity.Layer });
        }
        return db;
    }

    static IEnumerable<KeyValuePair<string, string>> Pairs(IEnumerable<string> fields)
    {
        foreach (string field in fields)
        {
            int eq = field.IndexOf('=');
            if (eq <= 0) throw new FormatException("expected NAME=VALUE: " + field);
            yield return new KeyValuePair<string, string>(field.Substring(0, eq), field.Substring(eq + 1).Trim('"'));
        }
    }

    static Point3d Point(string text)
    {
        var c = text.Split(',').Select(v => double.Parse(v, CultureInfo.InvariantCulture)).ToArray();
        return new Point3d(c[0], c[1], c[2]);
    }

    /// <summary>Xdata codes 1000-1005 hold text, 1070 a short, 1071 a long, the rest reals.</summary>
    static TypedValue XValue(short code, string value)
    {
        if (code >= 1000 && code <= 1005) return new TypedValue(code, value);
        if (code == 1070) return new TypedValue(code, short.Parse(value));
        if (code == 1071) return new TypedValue(code, int.Parse(value));
        return new TypedValue(code, double.Parse(value, CultureInfo.InvariantCulture));
    }
}
