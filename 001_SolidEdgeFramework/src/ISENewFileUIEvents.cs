/*
 * Declares a COM event interface whose single method hands a handler the document type and gets
 * two strings back, along with a delegate of the same shape for managed subscribers.
 */
namespace SolidEdgeFramework
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [GuidAttribute("768A88A7-C417-453A-A70C-FA292379C148")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ISENewFileUIEvents
    {
        /// <summary>
        /// Filename and AppendToTitle are out parameters, so a C# handler must assign both before
        /// returning; the marshaler then converts them to BSTRs for the caller.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void OnNewFileUI([InAttribute()] DocumentTypeConstants DocumentType, [MarshalAs(UnmanagedType.BStr)] out string Filename, [MarshalAs(UnmanagedType.BStr)] out string AppendToTitle);
    }
    
    /// <summary>
    /// Marked not visible to COM, the delegate repeats OnNewFileUI's exact signature so a handler
    /// can be bound to it.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void ISENewFileUIEvents_OnNewFileUIEventHandler([InAttribute()] DocumentTypeConstants DocumentType, [MarshalAs(UnmanagedType.BStr)] out string Filename, [MarshalAs(UnmanagedType.BStr)] out string AppendToTitle);
}
