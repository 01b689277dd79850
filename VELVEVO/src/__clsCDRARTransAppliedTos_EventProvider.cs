/*
 * Bridges a COM object's connection point to .NET handlers for an UpdateTransaction event. The
 * constructor keeps the container, and the first add_UpdateTransaction runs Init to find the
 * connection point and create the helper list. Each add advises a new sink helper that holds one
 * delegate and its cookie. remove_UpdateTransaction unadvises the first matching helper. When that
 * helper was the last one, it releases the connection point and clears the list, so a later add
 * goes through Init again.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
namespace VELVEVO
{
	[ClassInterface(ClassInterfaceType.None)]
	internal sealed partial class __clsCDRARTransAppliedTos_EventProvider : __clsCDRARTransAppliedTos_Event , IDisposable
	{
		private IConnectionPointContainer m_ConnectionPointContainer;
		private IConnectionPoint m_ConnectionPoint;
		private ArrayList m_aEventSinkHelpers;
		private void Init()
		{
			IConnectionPoint pCP = null;
			// Interface identifier of the event interface; FindConnectionPoint turns a container
			// with no such point into an exception.
			Guid IID_ICDRARTransAppliedTosEvents = new Guid(new byte[] { 75, 229, 31, 252, 5, 110, 195, 76, 142, 41, 240, 235, 170, 208, 245, 88 });
			m_ConnectionPointContainer.FindConnectionPoint(ref IID_ICDRARTransAppliedTosEvents, out pCP);
			m_ConnectionPoint = (IConnectionPoint)pCP;
			m_aEventSinkHelpers = new ArrayList();
		}

		public void add_UpdateTransaction(__clsCDRARTransAppliedTos_UpdateTransactionEventHandler h)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__clsCDRARTransAppliedTos_SinkHelper helper = new __clsCDRARTransAppliedTos_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_UpdateTransactionDelegate = h;
				m_aEventSinkHelpers.Add(helper);
			}
		}

		public void remove_UpdateTransaction(__clsCDRARTransAppliedTos_UpdateTransactionEventHandler h)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null)
					return ;
				int count = m_aEventSinkHelpers.Count;
				for (int index = 0; index < count; index++)
				{
					__clsCDRARTransAppliedTos_SinkHelper sink = (__clsCDRARTransAppliedTos_SinkHelper)m_aEventSinkHelpers[index];
					// Delegate Equals compares target and method, so a handler added twice has two
					// helpers and each removal drops only the first.
					if (sink.m_UpdateTransactionDelegate != null && sink.m_UpdateTransactionDelegate.Equals(h))
					{
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(sink.m_dwCookie);
						// count was taken before RemoveAt, so 1 means the helper just removed was
						// the only one left.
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

		public __clsCDRARTransAppliedTos_EventProvider(object pContainer)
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
