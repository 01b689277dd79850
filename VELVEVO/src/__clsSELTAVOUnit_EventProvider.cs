/*
 * Routes three events of a COM unit object, Changeable, Changed and SetMessage, to .NET handlers
 * through a single connection point. The first add_ call of any event runs Init, which looks up
 * the connection point and creates a helper list shared by all three events. Each add_ advises one
 * new sink helper carrying only that event's delegate plus its cookie. Each remove_ unadvises the
 * first helper whose delegate for that event equals the handler. The connection point is released
 * and the list cleared only when the helper being removed was the sole remaining entry.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
namespace VELVEVO
{
	[ClassInterface(ClassInterfaceType.None)]
	internal sealed partial class __clsSELTAVOUnit_EventProvider : __clsSELTAVOUnit_Event , IDisposable
	{
		private IConnectionPointContainer m_ConnectionPointContainer;
		private IConnectionPoint m_ConnectionPoint;
		private ArrayList m_aEventSinkHelpers;
		private void Init()
		{
			IConnectionPoint pCP = null;
			// Identifies the event interface whose connection point is requested from the
			// container.
			Guid IID_ICDRUnitEvents = new Guid(new byte[] { 68, 102, 168, 68, 128, 61, 190, 65, 188, 56, 0, 195, 177, 34, 186, 87 });
			m_ConnectionPointContainer.FindConnectionPoint(ref IID_ICDRUnitEvents, out pCP);
			m_ConnectionPoint = (IConnectionPoint)pCP;
			m_aEventSinkHelpers = new ArrayList();
		}

		public void add_Changeable(__clsSELTAVOUnit_ChangeableEventHandler h)
		{
			// Every add and remove method locks on this instance, so lazy Init, Advise and list
			// changes from different threads do not interleave.
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsSELTAVOUnit_SinkHelper helper = new __clsSELTAVOUnit_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_ChangeableDelegate = h;
				m_aEventSinkHelpers.Add(helper);
			}
		}

		public void remove_Changeable(__clsSELTAVOUnit_ChangeableEventHandler h)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null)
					return ;
				int count = m_aEventSinkHelpers.Count;
				for (int index = 0; index < count; index++)
				{
					__clsSELTAVOUnit_SinkHelper sink = (__clsSELTAVOUnit_SinkHelper)m_aEventSinkHelpers[index];
					// A null or never-added handler matches nothing, and the loop ends without any
					// change.
					if (sink.m_ChangeableDelegate != null && sink.m_ChangeableDelegate.Equals(h))
					{
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(sink.m_dwCookie);
						if (count == 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}

		public void add_Changed(__clsSELTAVOUnit_ChangedEventHandler h)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsSELTAVOUnit_SinkHelper helper = new __clsSELTAVOUnit_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_ChangedDelegate = h;
				m_aEventSinkHelpers.Add(helper);
			}
		}

		public void remove_Changed(__clsSELTAVOUnit_ChangedEventHandler h)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null)
					return ;
				int count = m_aEventSinkHelpers.Count;
				for (int index = 0; index < count; index++)
				{
					__clsSELTAVOUnit_SinkHelper sink = (__clsSELTAVOUnit_SinkHelper)m_aEventSinkHelpers[index];
					if (sink.m_ChangedDelegate != null && sink.m_ChangedDelegate.Equals(h))
					{
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(sink.m_dwCookie);
						// With one handler each for Changeable, Changed and SetMessage, removing
						// Changed sees count 3 and keeps the point; only the last of the three
						// removals sees count 1.
						if (count == 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}

		public void add_SetMessage(__clsSELTAVOUnit_SetMessageEventHandler h)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsSELTAVOUnit_SinkHelper helper = new __clsSELTAVOUnit_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_SetMessageDelegate = h;
				m_aEventSinkHelpers.Add(helper);
			}
		}

		public void remove_SetMessage(__clsSELTAVOUnit_SetMessageEventHandler h)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null)
					return ;
				int count = m_aEventSinkHelpers.Count;
				for (int index = 0; index < count; index++)
				{
					__clsSELTAVOUnit_SinkHelper sink = (__clsSELTAVOUnit_SinkHelper)m_aEventSinkHelpers[index];
					if (sink.m_SetMessageDelegate != null && sink.m_SetMessageDelegate.Equals(h))
					{
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(sink.m_dwCookie);
						if (count == 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}

		public __clsSELTAVOUnit_EventProvider(object pContainer)
		{
			// The cast throws InvalidCastException if the passed object does not implement
			// IConnectionPointContainer.
			m_ConnectionPointContainer = (IConnectionPointContainer)pContainer;
		}

		public void Dispose()
		{
			// Runs whatever finalizer overrides object's Finalize on this type, then suppresses
			// the collector's own call.
			typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}
	}
}
