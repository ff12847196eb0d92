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
    [ComImport, Guid("F086B481-FA17-4676-9CFD-FB1B193CC827"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface __ctrlInsulter
    {
    }

    [ComEventInterface(typeof(__ctrlInsulter), typeof(__ctrlInsulter_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface __ctrlInsulter_Event
    {
    }

    [ComImport, Guid("4B8CFC6B-E8CE-4AF8-A4BD-2EBF59043EFF"), CoClass(typeof(ctrlInsulterClass))]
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
