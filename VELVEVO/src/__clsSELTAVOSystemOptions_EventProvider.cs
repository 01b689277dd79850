/*
 * Lets .NET code subscribe to the Changed event of a COM object through its connection point. The
 * connection point and a list of sink helpers are created on the first add_Changed. Each
 * subscription advises its own helper and records the returned cookie. remove_Changed unadvises by
 * that cookie and releases the connection point after the final helper goes.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
namespace VELVEVO
{
	[ClassInterface(ClassInterfaceType.None)]
	internal sealed partial class __clsSELTAVOSystemOptions_EventProvider : __clsSELTAVOSystemOptions_Event , IDisposable
	{
		private IConnectionPointContainer m_ConnectionPointContainer;
		private IConnectionPoint m_ConnectionPoint;
		private ArrayList m_aEventSinkHelpers;
		private void Init()
		{
			IConnectionPoint pCP = null;
			Guid IID_ICDRSystemOptionsEvents = new Guid(new byte[] { 61, 18, 199, 109, 0, 173, 119, 77, 175, 171, 53, 214, 1, 90, 201, 143 });
			m_ConnectionPointContainer.FindConnectionPoint(ref IID_ICDRSystemOptionsEvents, out pCP);
			m_ConnectionPoint = (IConnectionPoint)pCP;
			m_aEventSinkHelpers = new ArrayList();
		}

		public void add_Changed(__clsSELTAVOSystemOptions_ChangedEventHandler h)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsSELTAVOSystemOptions_SinkHelper helper = new __clsSELTAVOSystemOptions_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_ChangedDelegate = h;
				m_aEventSinkHelpers.Add(helper);
			}
		}

		public void remove_Changed(__clsSELTAVOSystemOptions_ChangedEventHandler h)
		{
			lock (this)
			{
				// Null before any subscription and after the last one is removed, in which case
				// there is nothing to unadvise.
				if (m_aEventSinkHelpers == null)
					return ;
				int count = m_aEventSinkHelpers.Count;
				for (int index = 0; index < count; index++)
				{
					__clsSELTAVOSystemOptions_SinkHelper sink = (__clsSELTAVOSystemOptions_SinkHelper)m_aEventSinkHelpers[index];
					if (sink.m_ChangedDelegate != null && sink.m_ChangedDelegate.Equals(h))
					{
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(sink.m_dwCookie);
						if (count == 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						// Stopping here matters, because RemoveAt shifted later entries down and
						// count still holds the old size.
						break;
					}
				}
			}
		}

		public __clsSELTAVOSystemOptions_EventProvider(object pContainer)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer)pContainer;
		}

		public void Dispose()
		{
			// Invoking object's Finalize through reflection dispatches virtually to any finalizer
			// this type overrides, and SuppressFinalize then keeps the collector from running it a
			// second time.
			typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}
	}
}
