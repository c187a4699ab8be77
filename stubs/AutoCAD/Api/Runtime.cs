// Stand-in for AutoCAD's managed API (Autodesk.AutoCAD.Runtime), not AutoCAD itself: only the
// members the plug-ins and the stand-in host use.
using System;
using System.Runtime.InteropServices;
using Autodesk.AutoCAD.DatabaseServices;

namespace Autodesk.AutoCAD.Runtime
{
    /// <summary>Marks a method as the command of the given name.</summary>
    [AttributeUsage(AttributeTargets.Method, AllowMultiple = true)]
    public sealed class CommandMethodAttribute : Attribute
    {
        public CommandMethodAttribute(string globalName) { GlobalName = globalName; }
        public string GlobalName { get; }
    }

    public class Exception : System.Exception
    {
        public Exception() { }
        public Exception(string message) : base(message) { }
    }

    /// <summary>A managed object that wraps a native one (here: a result-buffer chain).</summary>
    public abstract class DisposableWrapper : IDisposable
    {
        [DllImport("accore.dll", CallingConvention = CallingConvention.Cdecl)]
        private static extern int acutRelRb(IntPtr rb);

        public abstract IntPtr UnmanagedObject { get; }

        /// <summary>Wraps a native object; with autoDelete the native side's copy is released.</summary>
        public static DisposableWrapper Create(Type type, IntPtr unmanagedPointer, bool autoDelete)
        {
            if (type != typeof(ResultBuffer))
                throw new Exception("Create supports ResultBuffer only");
            var rb = ResultBuffer.FromNative(unmanagedPointer);
            if (autoDelete) acutRelRb(unmanagedPointer);
            return rb;
        }

        public void Dispose()
        {
            DeleteUnmanagedObject();
            GC.SuppressFinalize(this);
        }

        ~DisposableWrapper() { DeleteUnmanagedObject(); }

        protected abstract void DeleteUnmanagedObject();
    }
}
