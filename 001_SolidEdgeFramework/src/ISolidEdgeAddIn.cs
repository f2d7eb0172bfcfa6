/*
 * Declares the COM interface an add-in implements to be connected, told about environments and
 * disconnected. The host passes its application object, a connect mode and the add-in's AddIn
 * instance on connection, then an environment ID, environment object and first-time flag, then a
 * disconnect mode.
 */
namespace SolidEdgeFramework
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    [GuidAttribute("D3F30AE5-2582-11D2-BAF9-080036230602")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ISolidEdgeAddIn
    {
        /// <summary>
        /// Application is marshalled as IDispatch, while AddInInstance is marshalled as the AddIn
        /// interface, so the add-in gets a typed reference without having to cast.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void OnConnection([InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object Application, [InAttribute()] SeConnectMode ConnectMode, [InAttribute()] [MarshalAs(UnmanagedType.Interface)] AddIn AddInInstance);
        
        /// <summary>
        /// bFirstTime lets the handler tell the first connection to an environment apart from later
        /// ones.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void OnConnectToEnvironment([InAttribute()] [MarshalAs(UnmanagedType.BStr)] string EnvCatID, [InAttribute()] [MarshalAs(UnmanagedType.IDispatch)] object pEnvironmentDispatch, [InAttribute()] bool bFirstTime);
        
        /// <summary>
        /// OnDisconnection receives only the disconnect mode.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void OnDisconnection([InAttribute()] SeDisconnectMode DisconnectMode);
    }
}
