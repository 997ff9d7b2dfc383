/*
 * Declares a dispatch-only callback interface with one member, OnNewMail, which receives an entry
 * ID string. Because it is IDispatch-based, calls arrive by DispId 1 rather than by vtable slot.
 */
namespace Redemption
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security;

    [ComImport, Guid("BFFCC45C-D97E-48A1-9548-6796FA0334EC"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IRDOSessionEvents
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnNewMail([In, MarshalAs(UnmanagedType.BStr)] string EntryID);
    }
}
