/*
 * Declares a COM event interface with one notification that passes the parts list object, plus a
 * matching delegate for managed handlers.
 */
namespace SolidEdgeFramework
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [GuidAttribute("21EE3696-5BCC-4815-8A40-209EF7D3EEE4")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ISEPartsListEvents
    {
        /// <summary>
        /// The parts list arrives as an IDispatch-wrapped object, so the handler has to cast it or
        /// use late binding to reach its members.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void AfterUpdate([InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object PartsList);
    }
    
    [ComVisibleAttribute(false)]
    public delegate void ISEPartsListEvents_AfterUpdateEventHandler([InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object PartsList);
}
