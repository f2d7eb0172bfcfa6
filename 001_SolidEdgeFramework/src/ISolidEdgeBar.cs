/*
 * Declares two COM interfaces for adding, removing and activating pages tied to a document object.
 * The extended interface repeats the three base methods and then adds AddPageEx, which takes a
 * resource file name instead of an instance handle. Each method passes the document as an
 * IDispatch object plus int handles and an int options value.
 */
namespace SolidEdgeFramework
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [GuidAttribute("7824063B-7678-11D3-A3E3-0004AC969A5D")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ISolidEdgeBar
    {
        /// <summary>
        /// AddPage returns an int. Tooltip is marshalled as a BSTR, while the bitmap ID and options
        /// are plain ints that are not checked on the managed side.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int AddPage([InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object theDocument, int InstanceHandle, [InAttribute()] int nBitmapID, [MarshalAs(UnmanagedType.BStr)] string Tooltip, [InAttribute()] int nOptions);
        
        /// <summary>
        /// The window is identified by an int hWnd, which limits handles to 32 bits across this
        /// call.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void RemovePage([InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object theDocument, [InAttribute()] int hWnd, [InAttribute()] int nOptions);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void SetActivePage([InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object theDocument, [InAttribute()] int hWnd, [InAttribute()] int nOptions);
    }
    
    /// <summary>
    /// ISolidEdgeBarEx uses its own GUID, so a wrapper must support this interface ID separately
    /// from ISolidEdgeBar for the cast to succeed.
    /// </summary>
    [GuidAttribute("21EBD9BE-7F3C-455D-B1C2-AC4102F389D5")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ISolidEdgeBarEx : ISolidEdgeBar
    {
        /// <summary>
        /// COM interop does not carry inherited members into a derived interface's vtable, so the
        /// three base methods are redeclared with new to fill the leading slots ahead of AddPageEx.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        new int AddPage([InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object theDocument, int InstanceHandle, [InAttribute()] int nBitmapID, [MarshalAs(UnmanagedType.BStr)] string Tooltip, [InAttribute()] int nOptions);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        new void RemovePage([InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object theDocument, [InAttribute()] int hWnd, [InAttribute()] int nOptions);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        new void SetActivePage([InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object theDocument, [InAttribute()] int hWnd, [InAttribute()] int nOptions);
        
        /// <summary>
        /// AddPageEx matches AddPage except that a BSTR ResourceFilename takes the place of the int
        /// InstanceHandle.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        int AddPageEx([InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object theDocument, [MarshalAs(UnmanagedType.BStr)] string ResourceFilename, [InAttribute()] int nBitmapID, [MarshalAs(UnmanagedType.BStr)] string Tooltip, [InAttribute()] int nOptions);
    }
}
