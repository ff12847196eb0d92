/*
 * The rest of the control's interop declarations: its source interface, the event interface that
 * .NET code sees, the coclass interface, and the event provider's finalizer.
 */
namespace AxCtrInsulter
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The interface the control raises its events through; it declares none.
    /// </summary>
    [ComImport, Guid("4C5E65F1-36AD-43D8-AE7D-59B0ACB76CB4"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface __ctrlInsulter
    {
    }

    [ComEventInterface(typeof(__ctrlInsulter), typeof(__ctrlInsulter_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface __ctrlInsulter_Event
    {
    }

    [ComImport, Guid("85EADDF0-A4F4-4116-B031-FAD4B0830D23"), CoClass(typeof(ctrlInsulterClass))]
    public interface ctrlInsulter : _ctrlInsulter, __ctrlInsulter_Event
    {
    }

    internal sealed partial class __ctrlInsulter_EventProvider
    {
        ~__ctrlInsulter_EventProvider()
        {
            this.Release();
        }

        /// <summary>
        /// Disconnects the sinks still held and lets go of the connection point; where Init never
        /// ran there is neither, and nothing is done.
        /// </summary>
        private void Release()
        {
            if (this.m_ConnectionPoint == null)
            {
                return;
            }
            foreach (__ctrlInsulter_SinkHelper sink in this.m_aEventSinkHelpers)
            {
                this.m_ConnectionPoint.Unadvise(sink.m_dwCookie);
            }
            this.m_aEventSinkHelpers.Clear();
            Marshal.ReleaseComObject(this.m_ConnectionPoint);
            this.m_ConnectionPoint = null;
        }
    }
}
