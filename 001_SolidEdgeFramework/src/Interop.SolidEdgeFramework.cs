#pragma warning disable 1591

namespace SolidEdgeFramework
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Reflection;
    using System;
    using System.Collections;


    /// <summary>
    /// The AddIns collection object contains all of the add-ins available in Solid Edge.
    /// </summary>
    [ComImport]
    [DefaultMember("Item")]
    [Guid("A50D497A-288A-11D2-B586-080036E8B802")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface AddIns
    {
        /// <summary>
        /// Returns an Application object that represents the Solid Edge application.
        /// </summary>
        [DispId(2)]
        object Application
        {
            // The getter is marshaled as IDispatch and typed as object, so callers must cast it or
            // use late binding to reach application members.
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
            [DispId(2)]
            [return: MarshalAs(UnmanagedType.IDispatch)]
            get;
        }

        /// <summary>
        /// Returns the number of items in a collection.
        /// </summary>
        [DispId(3)]
        int Count
        {
            // Count is the upper bound for Item when indexing by number, since indexes start at
            // one rather than zero, so a loop runs from 1 to Count inclusive.
            [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
            [DispId(3)]
            get;
        }

        /// <summary>
        /// Returns an IEnumerator used to iterate over the add-ins in the collection.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted | TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        IEnumerator GetEnumerator();

        /// <summary>
        /// Returns a AddIn object from this collection based on an Index.
        /// </summary>
        /// <param name="Index">
        /// The index of the AddIn object in the collection, or the name of the AddIn object
        /// as a string. Indexes are one-based. 
        /// </param>
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        AddIn Item(
        [In, MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// Update is dispatched by DispId 4 with no arguments and no return value, so anything it
        /// changes shows up only through later reads of Count, Item or the enumerator.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Update();
    }
}

#pragma warning restore 1591
