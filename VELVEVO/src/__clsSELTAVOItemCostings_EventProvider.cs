/*
 * Connects .NET handlers for the isChanged event to a COM connection point. Each add lazily runs
 * Init to find the point, advises a new sink helper and keeps it, with its cookie, in a list. Each
 * remove unadvises the first helper whose delegate equals the handler and, after the last one,
 * releases the point so the next add starts over. Both calls lock the instance.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;


namespace VELVEVO
{
	
    internal sealed partial class __clsSELTAVOItemCostings_EventProvider : __clsSELTAVOItemCostings_Event, IDisposable
	{
		private IConnectionPointContainer m_ConnectionPointContainer;
		private ArrayList m_aEventSinkHelpers;
		private IConnectionPoint m_ConnectionPoint;
		private void Init()
		{
			IConnectionPoint tmp = null;
			Guid tmp2 = new Guid(new byte[] { 127, 157, 125, 240, 250, 227, 12, 66, 185, 31, 212, 198, 167, 248, 171, 63 });
			m_ConnectionPointContainer.FindConnectionPoint(ref tmp2, out tmp);
			m_ConnectionPoint = tmp;
			m_aEventSinkHelpers = new ArrayList();
		}
		public void add_isChanged(__clsSELTAVOItemCostings_isChangedEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
                    this.Init();
				}
				__clsSELTAVOItemCostings_SinkHelper sinkHelper = new __clsSELTAVOItemCostings_SinkHelper();
				int cookie = 0;
				// The cookie is kept on the helper because remove_isChanged passes it to Unadvise.
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_isChangedDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
		public void remove_isChanged(__clsSELTAVOItemCostings_isChangedEventHandler handler)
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
						__clsSELTAVOItemCostings_SinkHelper sinkHelper;
						for (;;)
						{
							sinkHelper = (__clsSELTAVOItemCostings_SinkHelper)m_aEventSinkHelpers[num];
							// A handler added twice has two helpers and needs two removes.
							if (sinkHelper.m_isChangedDelegate != null && sinkHelper.m_isChangedDelegate.Equals(handler))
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
						// count predates RemoveAt, so 1 means the list just emptied; with one
						// helper, removing it releases the point and nulls both fields.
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
		public __clsSELTAVOItemCostings_EventProvider(object punkContainer)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer)punkContainer;
		}
		public void Dispose()
		{
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}
	}
}
