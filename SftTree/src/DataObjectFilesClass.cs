/*
 * Managed COM wrapper for ISftTreeDataObjectFiles. Add, Remove and Clear have no managed body and
 * are passed to the COM object under the DispIds they carry.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace SftTree
{
    [Guid("550837E2-CB21-11D2-BB61-0040332EC366")]
    [ClassInterface((short)0)]
    [ComImport]
    public class DataObjectFilesClass : ISftTreeDataObjectFiles, DataObjectFiles
    {
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        public virtual extern void Clear();
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        public virtual extern void Remove([In] int Index);
        /// <summary>
        /// FileName crosses as a BSTR. ItemIndex is an optional VARIANT, so any value that marshals
        /// to a VARIANT can be passed, or it can be left out.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        public virtual extern void Add([In][MarshalAs(UnmanagedType.BStr)] string FileName, [MarshalAs(UnmanagedType.Struct)][In][Optional] object ItemIndex);
    }
}
