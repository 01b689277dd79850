/*
 * Connects .NET handlers for two events, Changed and getUDAMaxValue, to one COM connection point.
 * Both event pairs share the connection point and one helper list. Every add_ call lazily runs
 * Init, advises a fresh sink helper holding just that event's delegate, and stores its cookie.
 * Every remove_ call unadvises the first helper holding an equal delegate. The connection point is
 * released only when the removed helper was the last of either kind.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
namespace VELVEVO
{
	[ClassInterface(ClassInterfaceType.None)]
	internal sealed partial class __clsCDRUDAValues_EventProvider : __clsCDRUDAValues_Event , IDisposable
	{
		private IConnectionPointContainer m_ConnectionPointContainer;
		private IConnectionPoint m_ConnectionPoint;
		private ArrayList m_aEventSinkHelpers;
		private void Init()
		{
			IConnectionPoint pCP = null;
			Guid IID_ICDRUDAValuesEvents = new Guid(new byte[] { 8, 244, 226, 125, 163, 241, 60, 69, 131, 98, 107, 183, 128, 18, 58, 158 });
			m_ConnectionPointContainer.FindConnectionPoint(ref IID_ICDRUDAValuesEvents, out pCP);
			m_ConnectionPoint = (IConnectionPoint)pCP;
			m_aEventSinkHelpers = new ArrayList();
		}

		public void add_Changed(__clsCDRUDAValues_ChangedEventHandler h)
		{
			lock (this)
			{
				// Also true after the last handler of any event was removed, since removal then
				// nulls this field.
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsCDRUDAValues_SinkHelper helper = new __clsCDRUDAValues_SinkHelper();
				int cookie = 0;
				// Advise runs before the helper is listed, so if it throws nothing is recorded and
				// no cookie is stored.
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_ChangedDelegate = h;
				m_aEventSinkHelpers.Add(helper);
			}
		}

		public void remove_Changed(__clsCDRUDAValues_ChangedEventHandler h)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null)
					return ;
				int count = m_aEventSinkHelpers.Count;
				for (int index = 0; index < count; index++)
				{
					__clsCDRUDAValues_SinkHelper sink = (__clsCDRUDAValues_SinkHelper)m_aEventSinkHelpers[index];
					// Helpers added for getUDAMaxValue leave this delegate null, so the null check
					// skips them.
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
						break;
					}
				}
			}
		}

		public void add_getUDAMaxValue(__clsCDRUDAValues_getUDAMaxValueEventHandler h)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsCDRUDAValues_SinkHelper helper = new __clsCDRUDAValues_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_getUDAMaxValueDelegate = h;
				m_aEventSinkHelpers.Add(helper);
			}
		}

		public void remove_getUDAMaxValue(__clsCDRUDAValues_getUDAMaxValueEventHandler h)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null)
					return ;
				// count spans helpers of both events. After adding one Changed and one
				// getUDAMaxValue handler, removing Changed sees count 2 and keeps the point, and
				// removing getUDAMaxValue then sees count 1 and releases it.
				int count = m_aEventSinkHelpers.Count;
				for (int index = 0; index < count; index++)
				{
					__clsCDRUDAValues_SinkHelper sink = (__clsCDRUDAValues_SinkHelper)m_aEventSinkHelpers[index];
					if (sink.m_getUDAMaxValueDelegate != null && sink.m_getUDAMaxValueDelegate.Equals(h))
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

		public __clsCDRUDAValues_EventProvider(object pContainer)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer)pContainer;
		}

		public void Dispose()
		{
			typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}
	}
}
