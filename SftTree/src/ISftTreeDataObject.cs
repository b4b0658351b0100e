/*
 * Dispatch interface behind DataObjectClass. Each method is looked up by DispId rather than by
 * vtable slot, so those DispIds must stay equal to the ones on the class. Arguments declared as
 * object are marshalled as VARIANTs.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace SftTree
{
    [TypeLibType((short)4240)]
    [Guid("6DC16AD3-32B0-11D2-BA9F-0040332EC366")]
    [InterfaceType(2)]
    [ComImport]
    public interface ISftTreeDataObject
    {
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        void Clear();
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        object GetData([MarshalAs(UnmanagedType.Struct)][In][Optional] object Format);
        /// <summary>
        /// Format here is a short rather than a VARIANT, unlike the Format parameter of GetData and
        /// SetData.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        bool GetFormat([In] short Format);
        /// <summary>
        /// Both parameters are optional VARIANTs, so Data and Format can each be supplied or left
        /// out on their own.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(4)]
        void SetData([MarshalAs(UnmanagedType.Struct)][In][Optional] object Data, [MarshalAs(UnmanagedType.Struct)][In][Optional] object Format);
    }
}
