/*
 * Connects managed handlers to the control's events through a COM connection point. The
 * constructor only keeps the container, so Init must look up the connection point and create the
 * sink list before either is used.
 */
namespace AxCtrInsulter
{
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;

    internal sealed partial class __ctrlInsulter_EventProvider : __ctrlInsulter_Event, IDisposable
    {
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private UCOMIConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            UCOMIConnectionPoint ppCP = null;
            // These raw IID bytes name the connection point to look up, and the container returns
            // it through ppCP.
            Guid riid = new Guid(new byte[] { 0x81, 180, 0x86, 240, 0x17, 250, 0x76, 0x46, 0x9c, 0xfd, 0xfb, 0x1b, 0x19, 60, 200, 0x27 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = (UCOMIConnectionPoint) ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public __ctrlInsulter_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (UCOMIConnectionPointContainer) container;
        }

        public void Dispose()
        {
            this.Release();
            GC.SuppressFinalize(this);
        }
    }
}
