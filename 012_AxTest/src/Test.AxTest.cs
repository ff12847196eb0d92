/*
 * Exposes a COM user control to managed code. An interface and its implementing class give a
 * caption that can be read and written. An event provider takes the control's runtime wrapper at
 * construction, and Init must run before the connection point and the sink list exist.
 */
using System;
using System.Runtime.InteropServices;

namespace AxTest
{
	[ClassInterface(ClassInterfaceType.None)] 
	internal sealed class __uctlTest_SinkHelper : __uctlTest
	{
		public int m_dwCookie;

		internal __uctlTest_SinkHelper()
		{
			m_dwCookie = 0;
		}
	}

	internal sealed partial class __uctlTest_EventProvider : __uctlTest_Event, IDisposable
	{
		private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
		private System.Collections.ArrayList m_aEventSinkHelpers;
		private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
		
		private void Init()
		{
			System.Runtime.InteropServices.UCOMIConnectionPoint pCP = null;
			System.Guid riid = typeof(__uctlTest).GUID;

			// Looks up the connection point that matches the event interface's IID, then keeps it
			// for attaching sinks.
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out pCP);
			m_ConnectionPoint = pCP;

			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		public __uctlTest_EventProvider(Object RCWIn)
		{
			// This cast throws InvalidCastException if the wrapper does not expose the connection
			// point container interface.
			m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)RCWIn;
		}
		
		public void Dispose() 
		{
			Release();
			System.GC.SuppressFinalize(this);
		}		
	}

	[ComImport, Guid("01554772-6AA4-440E-8178-74A2D5055A80"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)] 
	public interface _uctlTest
	{
		/// <summary>
		/// Fills the vtable slots ahead of the caption members so that their positions match the
		/// control's dual interface.
		/// </summary>
		void _VtblGap7_482();

		/// <summary>
		/// The setter and getter share one dispatch ID, so COM treats them as the put and get of
		/// one Caption property.
		/// </summary>
		[DispId(1745027072)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] 
		void set_Caption([In, Out, MarshalAs(UnmanagedType.BStr)]ref string p0);
		
		[DispId(1745027072)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] 
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_Caption();
	}

	[ComImport, ComSourceInterfaces(typeof(AxTest.__uctlTest))]
	[Guid("5832837A-A5DB-437D-8CEA-72A329E3C29E"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FControl)] 
	public class uctlTestClass : _uctlTest, uctlTest, __uctlTest_Event
	{
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] 
		public virtual extern void _VtblGap7_482();

		[DispId(1745027072)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] 
		public virtual extern void set_Caption([In, Out, MarshalAs(UnmanagedType.BStr)]ref string p0);

		[DispId(1745027072)]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] 
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_Caption();
	}
}
