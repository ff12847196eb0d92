/*
 * Managed wrapper for the COM control class. Creating it makes the control from its Guid, and the
 * runtime forwards each extern method to the COM object.
 */
namespace AxCtrInsulter
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The source-interface string is a null-separated list ended by a double null, and it names
    /// __ctrlInsulter as the interface the control raises events through.
    /// </summary>
    [ComImport, Guid("99F79D13-1A0A-4DE2-A839-46F743E0FCE1"), ComSourceInterfaces("AxCtrInsulter.__ctrlInsulter\0\0"), TypeLibType(TypeLibTypeFlags.FControl), ClassInterface(ClassInterfaceType.None)]
    public class ctrlInsulterClass : _ctrlInsulter, ctrlInsulter, __ctrlInsulter_Event
    {
        [DispId(0x69020001), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern eCategory get_InsultCategory();
        [DispId(0x69020001), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_InsultCategory([In, Out] ref eCategory p0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x69020000)]
        public virtual extern bool get_Children();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x69020000)]
        public virtual extern void set_Children([In, Out] ref bool p0);
    }
}
