/*
 * Dispatch interface for the file-list object. It defines Add, Remove and Clear, addressed by
 * DispIds 2, 4 and 3, which DataObjectFilesClass repeats.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace SftTree
{
    [TypeLibType((short)4240)]
    [Guid("550837E1-CB21-11D2-BB61-0040332EC366")]
    [InterfaceType(2)]
    [ComImport]
    public interface ISftTreeDataObjectFiles
    {
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(3)]
        void Clear();
        /// <summary>
        /// Index is a plain 32-bit int, whereas Add takes its position as an optional VARIANT.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        void Remove([In] int Index);
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        void Add([MarshalAs(UnmanagedType.BStr)][In] string FileName, [Optional][In][MarshalAs(UnmanagedType.Struct)] object ItemIndex);
    }
}
