// Stand-in for AutoCAD's managed API (Autodesk.AutoCAD.DatabaseServices), not AutoCAD itself:
// an in-memory drawing database holding the entities the host reads from a drawing file.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using Autodesk.AutoCAD.Geometry;
using Autodesk.AutoCAD.Runtime;

namespace Autodesk.AutoCAD.DatabaseServices
{
    public struct TypedValue
    {
        public TypedValue(int typeCode, object value) { TypeCode = (short)typeCode; Value = value; }
        public short TypeCode { get; }
        public object Value { get; }
    }

    /// <summary>
    /// A list of typed values. Its native form is a chain of result buffers laid out as
    /// { next pointer; short restype; 8-byte aligned value (double, short, int or UTF-16 string
    /// pointer) }, the layout the native stand-in copies.
    /// </summary>
    public class ResultBuffer : DisposableWrapper, IEnumerable<TypedValue>
    {
        const int RTREAL = 5001, RTSHORT = 5003, RTSTR = 5005, RTLONG = 5010;
        const int ValueOffset = 16, NodeSize = 40;
        readonly List<TypedValue> values = new List<TypedValue>();
        readonly List<IntPtr> native = new List<IntPtr>();

        public ResultBuffer() { }
        public ResultBuffer(params TypedValue[] values) { this.values.AddRange(values); }

        public void Add(TypedValue value) { values.Add(value); }
        public TypedValue[] AsArray() { return values.ToArray(); }
        public IEnumerator<TypedValue> GetEnumerator() { return values.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }

        static bool IsString(short type)
        {
            return type == RTSTR || (type >= 1000 && type <= 1003) || type == 1005;
        }

        /// <summary>Writes the values as a new native chain, owned by this buffer.</summary>
        public override IntPtr UnmanagedObject
        {
            get
            {
                DeleteUnmanagedObject();
                IntPtr head = IntPtr.Zero, previous = IntPtr.Zero;
                foreach (var tv in values)
                {
                    IntPtr node = Marshal.AllocHGlobal(NodeSize);
                    for (int i = 0; i < NodeSize; i += 8) Marshal.WriteInt64(node, i, 0);
                    native.Add(node);
                    Marshal.WriteInt16(node, IntPtr.Size, tv.TypeCode);
                    switch (tv.Value)
                    {
                        case string s:
                            IntPtr text = Marshal.StringToHGlobalUni(s);
                            native.Add(text);
                            Marshal.WriteIntPtr(node, ValueOffset, text);
                            break;
                        case double d: Marshal.WriteInt64(node, ValueOffset, BitConverter.DoubleToInt64Bits(d)); break;
                        case short n: Marshal.WriteInt16(node, ValueOffset, n); break;
                        case int n: Marshal.WriteInt32(node, ValueOffset, n); break;
                        default: throw new Runtime.Exception("unsupported value " + tv.Value);
                    }
                    if (previous == IntPtr.Zero) head = node; else Marshal.WriteIntPtr(previous, 0, node);
                    previous = node;
                }
                return head;
            }
        }

        protected override void DeleteUnmanagedObject()
        {
            foreach (var p in native) Marshal.FreeHGlobal(p);
            native.Clear();
        }

        internal static ResultBuffer FromNative(IntPtr node)
        {
            var rb = new ResultBuffer();
            for (; node != IntPtr.Zero; node = Marshal.ReadIntPtr(node, 0))
            {
                short type = Marshal.ReadInt16(node, IntPtr.Size);
                object value;
                if (IsString(type)) value = Marshal.PtrToStringUni(Marshal.ReadIntPtr(node, ValueOffset));
                else if (type == RTSHORT) value = Marshal.ReadInt16(node, ValueOffset);
                else if (type == RTLONG) value = Marshal.ReadInt32(node, ValueOffset);
                else value = BitConverter.Int64BitsToDouble(Marshal.ReadInt64(node, ValueOffset));
                rb.Add(new TypedValue(type, value));
            }
            return rb;
        }
    }

    public enum OpenMode { ForRead = 0, ForWrite = 1, ForNotify = 2 }

    public struct Handle
    {
        public Handle(long value) { Value = value; }
        public long Value { get; }
        public override string ToString() { return Value.ToString("X"); }
    }

    public struct ObjectId
    {
        internal ObjectId(Database database, int index) { Database = database; Index = index; }
        public Database Database { get; }
        internal int Index { get; }
        public bool IsNull { get { return Database == null; } }
    }

    public class DBObject
    {
        public ObjectId ObjectId { get; internal set; }
    }

    public class Entity : DBObject
    {
        public Handle Handle { get; set; }
        public string Layer { get; set; } = "0";
    }

    public class Solid3d : Entity
    {
        public ResultBuffer XData { get; set; }
        /// <summary>The bounding box, or none for a solid without extents.</summary>
        public Extents3d? Bounds { get; set; }
    }

    public class AttributeReference : Entity
    {
        public string Tag { get; set; }
        public string TextString { get; set; }
    }

    public class AttributeCollection : IEnumerable<ObjectId>
    {
        internal readonly List<ObjectId> ids = new List<ObjectId>();
        public ObjectId AppendAttribute(AttributeReference attribute)
        {
            ObjectId id = attribute.ObjectId.IsNull ? ownerDatabase.Add(attribute) : attribute.ObjectId;
            ids.Add(id);
            return id;
        }
        internal Database ownerDatabase;
        public IEnumerator<ObjectId> GetEnumerator() { return ids.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class BlockReference : Entity
    {
        public AttributeCollection AttributeCollection { get; } = new AttributeCollection();
    }

    /// <summary>A space (model or paper): the entities in the order they were appended.</summary>
    public class BlockTableRecord : DBObject, IEnumerable<ObjectId>
    {
        readonly List<ObjectId> entities = new List<ObjectId>();
        internal Database owner;

        public ObjectId AppendEntity(Entity entity)
        {
            ObjectId id = owner.Add(entity);
            if (entity is BlockReference br) br.AttributeCollection.ownerDatabase = owner;
            entities.Add(id);
            return id;
        }

        public IEnumerator<ObjectId> GetEnumerator() { return entities.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public struct Extents3d
    {
        public Extents3d(Point3d min, Point3d max) { MinPoint = min; MaxPoint = max; }
        public Point3d MinPoint { get; }
        public Point3d MaxPoint { get; }
    }

    public class Database
    {
        readonly List<DBObject> objects = new List<DBObject>();

        public Database()
        {
            var space = new BlockTableRecord { owner = this };
            CurrentSpaceId = Add(space);
            TransactionManager = new TransactionManager();
        }

        public string OriginalFileName { get; set; } = "";
        public ObjectId CurrentSpaceId { get; }
        public TransactionManager TransactionManager { get; }

        internal ObjectId Add(DBObject obj)
        {
            objects.Add(obj);
            obj.ObjectId = new ObjectId(this, objects.Count - 1);
            return obj.ObjectId;
        }

        internal DBObject Get(ObjectId id) { return objects[id.Index]; }
    }

    public class TransactionManager
    {
        public Transaction StartTransaction() { return new Transaction(); }
    }

    /// <summary>Objects are read and changed in place; Commit and Dispose have nothing to undo.</summary>
    public class Transaction : IDisposable
    {
        public DBObject GetObject(ObjectId id, OpenMode mode)
        {
            if (id.IsNull) throw new Runtime.Exception("eNullObjectId");
            return id.Database.Get(id);
        }
        public void Commit() { }
        public void Dispose() { }
    }
}
