/*
 * Declares a COM event interface bracketing display passes. It has parameterless begin and end
 * notifications and a second begin and end pair that passes a device context handle, a model-to-DC
 * value and a rect value. One delegate per method lets managed code subscribe to each separately.
 */
namespace SolidEdgeFramework
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [GuidAttribute("791849E1-A4AA-11D1-AECC-08003616CE02")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ISEhDCDisplayEvents
    {
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void BeginDisplay();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void EndDisplay();
        
        /// <summary>
        /// hDC is passed as a 32-bit int. ModelToDC and Rect are passed by ref, so native code
        /// receives the address of the caller's variable rather than a copied value, and In marks
        /// them as input-only.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void BeginhDCMainDisplay([InAttribute()] int hDC, [InAttribute()] ref double ModelToDC, [InAttribute()] ref int Rect);
        
        /// <summary>
        /// EndhDCMainDisplay has the same parameters as BeginhDCMainDisplay, so one handler body
        /// shape can serve both.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void EndhDCMainDisplay([InAttribute()] int hDC, [InAttribute()] ref double ModelToDC, [InAttribute()] ref int Rect);
    }
    
    /// <summary>
    /// The delegates are separate types, not vtable slots, so their order here does not have to
    /// follow the interface's method order.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void ISEhDCDisplayEvents_BeginDisplayEventHandler();
    
    [ComVisibleAttribute(false)]
    public delegate void ISEhDCDisplayEvents_BeginhDCMainDisplayEventHandler([InAttribute()] int hDC, [InAttribute()] ref double ModelToDC, [InAttribute()] ref int Rect);
    
    [ComVisibleAttribute(false)]
    public delegate void ISEhDCDisplayEvents_EndDisplayEventHandler();
    
    [ComVisibleAttribute(false)]
    public delegate void ISEhDCDisplayEvents_EndhDCMainDisplayEventHandler([InAttribute()] int hDC, [InAttribute()] ref double ModelToDC, [InAttribute()] ref int Rect);
}
