/*
 * The rest of the control's interop declarations: its source interface, the event interface that
 * .NET code sees, the coclass interface, and the event provider's finalizer.
 */
using System.Runtime.InteropServices;

namespace AxTest
{
	/// <summary>
	/// The interface the control raises its events through; it declares none.
	/// </summary>
	[ComImport, Guid("D54DDB47-64EF-478A-ADD6-EE1F59A0F5DA"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
	public interface __uctlTest
	{
	}

	[ComEventInterface(typeof(__uctlTest), typeof(__uctlTest_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
	public interface __uctlTest_Event
	{
	}

	[ComImport, Guid("01554772-6AA4-440E-8178-74A2D5055A80"), CoClass(typeof(uctlTestClass))]
	public interface uctlTest : _uctlTest, __uctlTest_Event
	{
	}

	internal sealed partial class __uctlTest_EventProvider
	{
		~__uctlTest_EventProvider()
		{
			Release();
		}

		/// <summary>
		/// Disconnects the sinks still held and lets go of the connection point; where Init never
		/// ran there is neither, and nothing is done.
		/// </summary>
		private void Release()
		{
			if (m_ConnectionPoint == null)
				return;
			foreach (__uctlTest_SinkHelper sink in m_aEventSinkHelpers)
				m_ConnectionPoint.Unadvise(sink.m_dwCookie);
			m_aEventSinkHelpers.Clear();
			Marshal.ReleaseComObject(m_ConnectionPoint);
			m_ConnectionPoint = null;
		}
	}
}
