/*
 * Bridges events from a COM connection point to .NET delegates. Each add method finds the
 * connection point on first use, then gives the handler its own new sink helper, advises it and
 * stores it in a list. Each remove method unadvises the first helper whose delegate equals the
 * handler. When that helper was the last one, it releases the connection point so the next add
 * starts over. Dispose and the finalizer unadvise any helpers left, and all add and remove work is
 * serialized by locking the instance.
 */
namespace cctalk
{
	internal sealed partial class _IcctalkPMEvents_EventProvider: _IcctalkPMEvents_Event,System.IDisposable
	{
		/// <summary>
		/// Runs only while no connection point is held: looks up the connection point for the fixed
		/// interface id on the stored container and starts an empty helper list.
		/// </summary>
		private void Init()
		{
			System.Guid built_in_guid=new System.Guid(0x35623af4,0x1b90,0x4320,0x9a,0x08,0xe4,0x1d,0x20,0x21,0x46,0x5e);
			m_ConnectionPointContainer.FindConnectionPoint(ref built_in_guid,out m_ConnectionPoint);
			m_aEventSinkHelpers=new System.Collections.ArrayList();
		}
		
		public void add_Transfer(_IcctalkPMEvents_TransferEventHandler handler)
		{
			lock(this)
			{
				if(m_ConnectionPoint==null) Init();
				_IcctalkPMEvents_SinkHelper helper=new _IcctalkPMEvents_SinkHelper();
				// Advise hands back a cookie, kept in the helper, which is the only way Unadvise
				// can later identify this registration.
				m_ConnectionPoint.Advise(helper,out helper.m_dwCookie);
				// A helper holds a single delegate, so adding the same handler twice creates two
				// separate registrations.
				helper.m_TransferDelegate=handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		public void remove_Transfer(_IcctalkPMEvents_TransferEventHandler handler)
		{
			lock(this)
			{
				// A null list means no handler was added yet, or the last one was already removed.
				if(m_aEventSinkHelpers==null) return;
				int cnt=m_aEventSinkHelpers.Count;
				for(int index=0;index<cnt;++index)
				{
					_IcctalkPMEvents_SinkHelper helper=(_IcctalkPMEvents_SinkHelper)m_aEventSinkHelpers[index];
					// Delegate equality compares target and method; only the first match is
					// removed, so a handler added twice needs two removes.
					if(helper.m_TransferDelegate!=null && helper.m_TransferDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						// cnt was read before RemoveAt, so 1 means the list is now empty: one
						// handler, cnt 1, removal releases the connection point and clears both
						// fields, and the next add calls Init again.
						if(cnt==1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint=null;
							m_aEventSinkHelpers=null;
						}
						break;
					}
				}
			}
		}
		
		public void add_CoinEvent(_IcctalkPMEvents_CoinEventEventHandler handler)
		{
			lock(this)
			{
				if(m_ConnectionPoint==null) Init();
				_IcctalkPMEvents_SinkHelper helper=new _IcctalkPMEvents_SinkHelper();
				m_ConnectionPoint.Advise(helper,out helper.m_dwCookie);
				helper.m_CoinEventDelegate=handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		public void remove_CoinEvent(_IcctalkPMEvents_CoinEventEventHandler handler)
		{
			lock(this)
			{
				if(m_aEventSinkHelpers==null) return;
				int cnt=m_aEventSinkHelpers.Count;
				for(int index=0;index<cnt;++index)
				{
					_IcctalkPMEvents_SinkHelper helper=(_IcctalkPMEvents_SinkHelper)m_aEventSinkHelpers[index];
					if(helper.m_CoinEventDelegate!=null && helper.m_CoinEventDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						if(cnt==1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint=null;
							m_aEventSinkHelpers=null;
						}
						break;
					}
				}
			}
		}
		
		public void add_Error(_IcctalkPMEvents_ErrorEventHandler handler)
		{
			lock(this)
			{
				if(m_ConnectionPoint==null) Init();
				_IcctalkPMEvents_SinkHelper helper=new _IcctalkPMEvents_SinkHelper();
				m_ConnectionPoint.Advise(helper,out helper.m_dwCookie);
				helper.m_ErrorDelegate=handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		public void remove_Error(_IcctalkPMEvents_ErrorEventHandler handler)
		{
			lock(this)
			{
				if(m_aEventSinkHelpers==null) return;
				int cnt=m_aEventSinkHelpers.Count;
				for(int index=0;index<cnt;++index)
				{
					_IcctalkPMEvents_SinkHelper helper=(_IcctalkPMEvents_SinkHelper)m_aEventSinkHelpers[index];
					if(helper.m_ErrorDelegate!=null && helper.m_ErrorDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						if(cnt==1)
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint=null;
							m_aEventSinkHelpers=null;
						}
						break;
					}
				}
			}
		}
		
		/// <summary>
		/// Explicit interface events just forward to the public add and remove methods.
		/// </summary>
		event _IcctalkPMEvents_TransferEventHandler _IcctalkPMEvents_Event.Transfer
		{
			add { add_Transfer(value); }
			remove { remove_Transfer(value); }
		}
		event _IcctalkPMEvents_CoinEventEventHandler _IcctalkPMEvents_Event.CoinEvent
		{
			add { add_CoinEvent(value); }
			remove { remove_CoinEvent(value); }
		}
		event _IcctalkPMEvents_ErrorEventHandler _IcctalkPMEvents_Event.Error
		{
			add { add_Error(value); }
			remove { remove_Error(value); }
		}
		
		public _IcctalkPMEvents_EventProvider(object container)
		{
			// The cast throws InvalidCastException when the object is not a connection point
			// container.
			m_ConnectionPointContainer=(System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
		}
		public void Dispose()
		{
			// Runs the finalizer's cleanup through reflection, then suppresses finalization so the
			// garbage collector does not run it again.
			typeof(object).GetMethod("Finalize",System.Reflection.BindingFlags.NonPublic|System.Reflection.BindingFlags.Instance).Invoke(this,null);
			System.GC.SuppressFinalize(this);
		}
		~_IcctalkPMEvents_EventProvider()
		{
			// Unadvises every sink still listed and releases the connection point; a finalizer
			// must not throw, so any failure is swallowed.
			try
			{
				// The list is set and cleared together with the connection point, so it is
				// non-null here.
				if(m_ConnectionPoint!=null)
				{
					foreach(_IcctalkPMEvents_SinkHelper helper in m_aEventSinkHelpers)
					{
						m_ConnectionPoint.Unadvise(helper.m_dwCookie);
					}
					System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
				}
			}
			catch(System.Exception)
			{
			}
		}
		
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		private System.Collections.ArrayList m_aEventSinkHelpers;
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
	}
}
