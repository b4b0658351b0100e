/*
 * Wraps a COM object so managed code can call it. None of the members has a body: each extern call
 * is passed by the runtime to the COM object under its DispId. Those DispIds match
 * ISftTreeDataObject, so a call reaches the same dispatch member whether it goes through the class
 * or the interface.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace SftTree
{
    [Guid("6DC16AD4-32B0-11D2-BA9F-0040332EC366")]
    [ClassInterface((short)0)]
    [ComImport]
    public class DataObjectClass : ISftTreeDataObject, DataObject
    {
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        public virtual extern void Clear();
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        public virtual extern object GetData([Optional][In][MarshalAs(UnmanagedType.Struct)] object Format);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(3)]
        public virtual extern bool GetFormat([In] short Format);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(4)]
        public virtual extern void SetData([MarshalAs(UnmanagedType.Struct)][Optional][In] object Data, [In][MarshalAs(UnmanagedType.Struct)][Optional] object Format);
    }
}
