/*
 * Declares a COM event interface with three parameterless view notifications, plus one delegate
 * per notification so managed code can subscribe to each separately.
 */
namespace SolidEdgeFramework
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [GuidAttribute("5BDAAD31-966B-11D1-AECB-08003616CE02")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ISEViewEvents
    {
        /// <summary>
        /// Because the interface is IUnknown-based, the declaration order Changed, Destroyed,
        /// StyleChanged sets the vtable slots native code calls.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Changed();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Destroyed();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void StyleChanged();
    }
    
    /// <summary>
    /// Each delegate takes no arguments, so a handler learns only which notification fired, not any
    /// details of the change.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void ISEViewEvents_ChangedEventHandler();
    
    [ComVisibleAttribute(false)]
    public delegate void ISEViewEvents_DestroyedEventHandler();
    
    [ComVisibleAttribute(false)]
    public delegate void ISEViewEvents_StyleChangedEventHandler();
}
