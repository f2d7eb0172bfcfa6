/*
 * Declares a COM event interface with one callback that receives an environment ID, a context
 * value and a graphic object. The handler answers with two arrays, and a delegate of the same
 * shape is provided for managed subscribers.
 */
namespace SolidEdgeFramework
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [GuidAttribute("906F7A2E-AC43-409D-9933-C9A88B930C99")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ISEShortCutMenuEvents
    {
        /// <summary>
        /// MenuStrings and CommandIDs are out parameters typed as System.Array, so the handler must
        /// assign both, and their element types are not fixed by this signature.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void BuildMenu([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string EnvCatID, [InAttribute()] ShortCutMenuContextConstants Context, [InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object pGraphicDispatch, out Array MenuStrings, out Array CommandIDs);
    }
    
    /// <summary>
    /// The delegate matches BuildMenu's parameters one for one, including both out arrays.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void ISEShortCutMenuEvents_BuildMenuEventHandler([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string EnvCatID, [InAttribute()] ShortCutMenuContextConstants Context, [InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object pGraphicDispatch, out Array MenuStrings, out Array CommandIDs);
}
