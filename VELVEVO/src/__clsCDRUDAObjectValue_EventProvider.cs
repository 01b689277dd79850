/*
 * Bridges a COM connection point to .NET delegates for two events, UDAValueChanged and
 * UDAObjectValueMessage. The constructor only keeps the container, and the first add call runs
 * Init to find the connection point and create the helper list. Each add creates a sink helper,
 * advises it on the shared connection point and records its cookie. Each remove unadvises the
 * matching helper, and when that helper was the last one it releases the connection point so a
 * later add starts over. Adds and removes lock on the instance, so they run one at a time.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;


namespace VELVEVO
{
	
    internal sealed partial class __clsCDRUDAObjectValue_EventProvider : __clsCDRUDAObjectValue_Event, IDisposable
	{
		private IConnectionPointContainer m_ConnectionPointContainer;
		private ArrayList m_aEventSinkHelpers;
		private IConnectionPoint m_ConnectionPoint;
		/// <summary>
		/// Looks up the connection point by a fixed interface identifier and starts an empty helper
		/// list; it runs on the first add and again after the last helper has been removed.
		/// </summary>
		private void Init()
		{
			IConnectionPoint tmp = null;
			Guid tmp2 = new Guid(new byte[] { 253, 82, 243, 154, 171, 91, 54, 74, 183, 126, 93, 234, 76, 57, 152, 173 });
			m_ConnectionPointContainer.FindConnectionPoint(ref tmp2, out tmp);
			m_ConnectionPoint = tmp;
			m_aEventSinkHelpers = new ArrayList();
		}
		public void add_UDAValueChanged(__clsCDRUDAObjectValue_UDAValueChangedEventHandler handler)
		{
			// Locking the instance keeps the lazy Init and the list changes from interleaving
			// across threads.
			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
                    this.Init();
				}
				__clsCDRUDAObjectValue_SinkHelper sinkHelper = new __clsCDRUDAObjectValue_SinkHelper();
				int cookie = 0;
				// The cookie from Advise is the only key Unadvise accepts later, so it is stored
				// on the helper.
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_UDAValueChangedDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		public void remove_UDAValueChanged(__clsCDRUDAObjectValue_UDAValueChangedEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					int num = 0;
					if (0 < count)
					{
						__clsCDRUDAObjectValue_SinkHelper sinkHelper;
						for (;;)
						{
							sinkHelper = (__clsCDRUDAObjectValue_SinkHelper)m_aEventSinkHelpers[num];
							// Helpers added for the other event have this delegate null and are
							// skipped; only the first equal handler is removed per call.
							if (sinkHelper.m_UDAValueChangedDelegate != null && sinkHelper.m_UDAValueChangedDelegate.Equals(handler))
							{
								break;
							}
							num++;
							if (num >= count)
							{
								// No helper matched, so nothing is unadvised or changed.
								return;
							}
						}
						m_aEventSinkHelpers.RemoveAt(num);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						// count was read before RemoveAt, so a count of 1 means the list is now
						// empty. For example, with one helper left, removing it releases the
						// connection point and nulls both fields, and the next add runs Init
						// again. Helpers of both events share this list.
						if (count <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		public void add_UDAObjectValueMessage(__clsCDRUDAObjectValue_UDAObjectValueMessageEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
                    this.Init();
				}
				__clsCDRUDAObjectValue_SinkHelper sinkHelper = new __clsCDRUDAObjectValue_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_UDAObjectValueMessageDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		public void remove_UDAObjectValueMessage(__clsCDRUDAObjectValue_UDAObjectValueMessageEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					int num = 0;
					if (0 < count)
					{
						__clsCDRUDAObjectValue_SinkHelper sinkHelper;
						for (;;)
						{
							sinkHelper = (__clsCDRUDAObjectValue_SinkHelper)m_aEventSinkHelpers[num];
							if (sinkHelper.m_UDAObjectValueMessageDelegate != null && sinkHelper.m_UDAObjectValueMessageDelegate.Equals(handler))
							{
								break;
							}
							num++;
							if (num >= count)
							{
								return;
							}
						}
						m_aEventSinkHelpers.RemoveAt(num);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (count <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		public __clsCDRUDAObjectValue_EventProvider(object punkContainer)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer)punkContainer;
		}
		public void Dispose()
		{
            // Invokes Object.Finalize through reflection on this instance, then suppresses the
            // runtime's own finalizer call.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}
	}
}
