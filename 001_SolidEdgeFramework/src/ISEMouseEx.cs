/*
 * Declares a COM-imported mouse interface, extending ISEMouse, that managed code uses to control
 * and read mouse input handled by a native object. Every member is marked InternalCall and has no
 * managed body, so each call goes through the runtime callable wrapper into the COM object.
 * Read-write properties set modes and switches, and read-only properties report the most recent
 * event, split into any, up, down and move events, each with a window, shift state, button and X,
 * Y, Z values. Two methods manage a locate filter, and PointOnGraphic returns a flag and a point
 * in one call through out parameters.
 */
namespace SolidEdgeFramework
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The GUID is the interface ID the runtime asks the native object for when a wrapper is cast
    /// to this type, so it must match the native interface exactly.
    /// </summary>
    [GuidAttribute("C3E5510F-72AA-11D3-A3E3-0004AC969A5D")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ISEMouseEx : ISEMouse
    {
        /// <summary>
        /// With an IUnknown-based interface, calls are bound by vtable slot in declaration order,
        /// not by DispId, so reordering members, or a getter against its setter, makes native code
        /// run a different member than the one named.
        /// </summary>
        [DispIdAttribute(1610678272)]
        int ScaleMode
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            // The In attribute marks the assigned value as input-only, so nothing is copied back
            // to the caller after the call.
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: InAttribute()]
            set;
        }
        
        [DispIdAttribute(1610678274)]
        bool EnabledMove
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: InAttribute()]
            set;
        }
        
        [DispIdAttribute(1610678276)]
        object LastEventWindow
        {
            // The native side returns an IDispatch pointer, which the runtime wraps as a managed
            // object; callers get a plain object and must cast or late-bind to use it.
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.IDispatch)]
            get;
        }
        
        [DispIdAttribute(1610678277)]
        object LastUpEventWindow
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.IDispatch)]
            get;
        }
        
        [DispIdAttribute(1610678278)]
        object LastDownEventWindow
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.IDispatch)]
            get;
        }
        
        [DispIdAttribute(1610678279)]
        object LastMoveEventWindow
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.IDispatch)]
            get;
        }
        
        /// <summary>
        /// The shift properties come in the same four-way split as the window properties (any, up,
        /// down, move), so code reading the state for one event kind must use the matching set.
        /// </summary>
        [DispIdAttribute(1610678280)]
        short LastEventShift
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678281)]
        short LastUpEventShift
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678282)]
        short LastDownEventShift
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678283)]
        short LastMoveEventShift
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// The button values are read-only snapshots of the last recorded events of each kind and
        /// cannot be set from managed code.
        /// </summary>
        [DispIdAttribute(1610678284)]
        short LastEventButton
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678285)]
        short LastUpEventButton
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678286)]
        short LastDownEventButton
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678287)]
        short LastMoveEventButton
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Coordinates are doubles in X, Y, Z triples, one triple per event kind; reading X and Y
        /// alone leaves out Z, which is kept separately for each kind.
        /// </summary>
        [DispIdAttribute(1610678288)]
        double LastEventX
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678289)]
        double LastEventY
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678290)]
        double LastEventZ
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678291)]
        double LastUpEventX
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678292)]
        double LastUpEventY
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678293)]
        double LastUpEventZ
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678294)]
        double LastDownEventX
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678295)]
        double LastDownEventY
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678296)]
        double LastDownEventZ
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678297)]
        double LastMoveEventX
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678298)]
        double LastMoveEventY
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678299)]
        double LastMoveEventZ
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// WindowTypes, LocateMode and DynamicsMode are exposed as plain ints, so the valid values
        /// are not checked on the managed side.
        /// </summary>
        [DispIdAttribute(1610678300)]
        int WindowTypes
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: InAttribute()]
            set;
        }
        
        [DispIdAttribute(1610678302)]
        int LastEventType
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(1610678303)]
        bool EnabledDrag
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: InAttribute()]
            set;
        }
        
        [DispIdAttribute(1610678305)]
        int LocateMode
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: InAttribute()]
            set;
        }
        
        [DispIdAttribute(1610678307)]
        int DynamicsMode
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: InAttribute()]
            set;
        }
        
        [DispIdAttribute(1610678309)]
        int PauseLocate
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// ClearLocateFilter and AddToLocateFilter are separate calls with no return value, so
        /// nothing here reports which filter values are currently in effect.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void ClearLocateFilter();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void AddToLocateFilter([InAttribute()] int lFilter);
        
        /// <summary>
        /// All four results are out parameters, which the native side writes; callers pass
        /// uninitialized variables and read the flag and the three coordinates together after one
        /// call.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void PointOnGraphic(out int PointOnGraphicFlag, out double PointOnGraphic_X, out double PointOnGraphic_Y, out double PointOnGraphic_Z);
        
        /// <summary>
        /// InterDocumentLocate is a read-write bool declared after the locate methods, so it takes
        /// the last vtable slots of this interface.
        /// </summary>
        [DispIdAttribute(1610743809)]
        bool InterDocumentLocate
        {
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
    }
}
