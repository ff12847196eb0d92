/*
 * Declares the managed view of a COM control's dispatch interface and its coclass, through which a
 * .NET host reads and writes the insult category and the children-watching flag. The runtime
 * forwards each InternalCall member to the COM object by its DispId, so the class holds no state
 * of its own.
 */
namespace AxCtrInsulter
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden), Guid("4B8CFC6B-E8CE-4AF8-A4BD-2EBF59043EFF")]
    public interface _ctrlInsulter
    {
        /// <summary>
        /// The getter and setter share DispId 0x6800001, so COM treats them as the two halves of
        /// one property, and the setter passes the value by ref.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6800001)]
        eCategory get_InsultCategory();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6800001)]
        void set_InsultCategory([In, Out] ref eCategory p0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6800000)]
        bool get_ChildrenWatching();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6800000)]
        void set_ChildrenWatching([In, Out] ref bool p0);
    }
    [Guid("99F79D13-1A0A-4DE2-A839-46F743E0FCE1")]
    [ComSourceInterfaces("AxCtrInsulter.__ctrlInsulter\0\0"), TypeLibType(TypeLibTypeFlags.FControl), ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class ctrlInsulterClass : _ctrlInsulter, ctrlInsulter, __ctrlInsulter_Event
	{
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6800001)]
        public virtual extern eCategory get_InsultCategory();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6800001)]
        public virtual extern void set_InsultCategory([In, Out] ref eCategory p0);
        [DispId(0x6800000), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool get_ChildrenWatching();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6800000)]
        public virtual extern void set_ChildrenWatching([In, Out] ref bool p0);
    }
}
