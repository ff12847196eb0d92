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
            // The container looks up the connection point by the event interface's IID and returns
            // it through ppCP.
            Guid riid = typeof(__ctrlInsulter).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = ppCP;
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
