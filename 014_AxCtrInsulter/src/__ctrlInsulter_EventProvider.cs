/*
 * Links .NET event handlers to the control through its COM connection point. The constructor only
 * keeps the control's wrapper, cast to a connection point container. Init then looks up the point
 * for the event interface by its id and creates the list of sink helpers.
 */
namespace AxCtrInsulter
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;

    internal sealed partial class __ctrlInsulter_EventProvider : __ctrlInsulter_Event, IDisposable
    {
        private UCOMIConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private UCOMIConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            UCOMIConnectionPoint point = null;
            Guid riid = typeof(__ctrlInsulter).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out point);
            this.m_ConnectionPoint = point;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public __ctrlInsulter_EventProvider(object RCWIn)
        {
            this.m_ConnectionPointContainer = (UCOMIConnectionPointContainer) RCWIn;
        }

        public void Dispose()
        {
            // GC.SuppressFinalize after the explicit Release call keeps the runtime from running
            // the finalizer a second time.
            this.Release();
            GC.SuppressFinalize(this);
        }
    }
}
