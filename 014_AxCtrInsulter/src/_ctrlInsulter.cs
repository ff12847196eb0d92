/*
 * Declares the control's COM interface, which exposes the insult category and the children flag as
 * get/set method pairs.
 */
namespace AxCtrInsulter
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("85EADDF0-A4F4-4116-B031-FAD4B0830D23"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
    public interface _ctrlInsulter
    {
        /// <summary>
        /// The getter and setter share one DispId because COM dispatch names a property by a single
        /// id and tells get from put by the call kind.
        /// </summary>
        [DispId(0x69020001), MethodImpl(MethodImplOptions.InternalCall)]
        eCategory get_InsultCategory();
        [DispId(0x69020001), MethodImpl(MethodImplOptions.InternalCall)]
        void set_InsultCategory([In, Out] ref eCategory p0);

        [DispId(0x69020000), MethodImpl(MethodImplOptions.InternalCall)]
        bool get_Children();
        [DispId(0x69020000), MethodImpl(MethodImplOptions.InternalCall)]
        void set_Children([In, Out] ref bool p0);
    }
}
