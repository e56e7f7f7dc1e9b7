/*
 * Connects .NET delegates to the outgoing COM event interface _DTalleraCETPxEvents of the control
 * object handed to the constructor. Each add_ method opens the event connection point through Init
 * the first time it is needed. It then makes a new _DTalleraCETPxEvents_SinkHelper that holds only
 * the given handler, advises it to get a cookie, and appends it to the shared helper list. Each
 * remove_ method finds the first helper whose field for its own event equals the handler and
 * unadvises that helper's cookie. When that helper was the only one in the list, the method also
 * releases the connection point and drops the list, so the next add starts again through Init. All
 * add and remove methods lock on the instance because they share the connection point and list
 * fields.
 */
namespace SymeNo
{
	
	
	/// <summary>Event source for TalleraCETPx.</summary>
     internal sealed partial class _DTalleraCETPxEvents_EventProvider : _DTalleraCETPxEvents_Event, System.IDisposable
     {
         /// <summary>
         /// Set once, in the constructor, from the control object. Only Init reads it, to look up
         /// the event connection point.
         /// </summary>
         private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
         /// <summary>
         /// Holds one sink helper per successful Advise, each carrying one handler and its cookie.
         /// It is null before the first add and again after the last helper is removed; remove
         /// methods count a null list as zero entries.
         /// </summary>
         private System.Collections.ArrayList m_aEventSinkHelpers;
         /// <summary>
         /// Null means no connection is open. Every add method tests it to decide whether Init must
         /// run first. A remove that takes out the sole helper releases this COM object and sets
         /// the field back to null.
         /// </summary>
         private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;

         /// <summary>
         /// Looks up the connection point for the event interface and starts a new, empty helper
         /// list. It is reached only from add methods while m_ConnectionPoint is null, which holds
         /// at first use and after a remove has nulled both fields.
         /// </summary>
         private void Init()
		{
			System.Runtime.InteropServices.UCOMIConnectionPoint pCP = null;
			// The identifier of the outgoing event interface.
			System.Guid SRC_IID = typeof(_DTalleraCETPxEvents).GUID;
			// The interface GUID is passed by reference, as the COM signature requires. If the
			// container returns a failing HRESULT, interop raises an exception before either field
			// below is assigned.
			m_ConnectionPointContainer.FindConnectionPoint(ref SRC_IID,  out pCP);
			// Once this is non-null, later add calls skip Init until a remove sets it back to
			// null.
			m_ConnectionPoint = pCP;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		
		/// <summary>
		/// Subscribes a ConnectionEventAlt handler. Every call makes its own helper and its own
		/// Advise, even for a handler that is already subscribed. Adding the same handler twice
		/// therefore registers two sinks, and it takes two removes to take both out.
		/// </summary>
		public void add_ConnectionEventAlt(_DTalleraCETPxEvents_ConnectionEventAltEventHandler Handler)
		{
			// Locking on the instance serialises every add and remove on this provider, since they
			// all read and replace the same two fields.
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					// This is the first subscription, or the first since the list was dropped, so
					// the connection point is opened before advising.
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				// Advise registers the helper as a sink with the COM source and returns the cookie
				// that names this registration.
				m_ConnectionPoint.Advise(helper,  out cookie);
				// The cookie is kept in the helper because the matching remove must pass the same
				// value to Unadvise.
				helper.m_dwCookie = cookie;
				helper.m_ConnectionEventAltDelegate = Handler;
				// The helper is listed only after Advise has returned, so an Advise that throws
				// adds nothing to the list.
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Unsubscribes the first helper whose ConnectionEventAlt delegate equals Handler. Helpers
		/// made by other add methods are skipped unless this field was set on them. Delegate
		/// equality compares target and method, so a newly built delegate for the same method on
		/// the same object still matches.
		/// </summary>
		public void remove_ConnectionEventAlt(_DTalleraCETPxEvents_ConnectionEventAltEventHandler Handler)
		{
			lock(this)
			{
				// count is read before any removal, and the sole-helper test further down compares
				// against this value.
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				// With no list or an empty one the method returns without doing anything, so
				// removing a handler that was never added is a no-op.
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						// Only the first match is removed, because the loop breaks right after it;
						// a handler added twice keeps its second helper.
						if (((helper.m_ConnectionEventAltDelegate != null) 
									&& (helper.m_ConnectionEventAltDelegate.Equals(Handler) == true)))
						{
							// Shifting indices after RemoveAt does no harm because the loop exits
							// at once.
							m_aEventSinkHelpers.RemoveAt(index);
							// The cookie saved by the add method is what tells the source which
							// sink to drop.
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							// With helpers [A, B, C], count is 3, so removing B at index 1 leaves
							// the connection open. With only [A], count is 1, so removing A also
							// releases the connection point and nulls both fields.
							if (count <= 1)
							{
								// Releasing the runtime callable wrapper lets go of the COM
								// connection point. Nulling the field afterwards sends the next
								// add through Init.
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Same steps as add_ConnectionEventAlt, except the handler goes into the helper's
		/// ConnectionEvent field, the only field remove_ConnectionEvent checks.
		/// </summary>
		public void add_ConnectionEvent(_DTalleraCETPxEvents_ConnectionEventEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_ConnectionEventDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Matches on the ConnectionEvent field only. A delegate registered through any other add
		/// method is never found here, even if it wraps the same method.
		/// </summary>
		public void remove_ConnectionEvent(_DTalleraCETPxEvents_ConnectionEventEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_ConnectionEventDelegate != null) 
									&& (helper.m_ConnectionEventDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							// Because count was read before RemoveAt and the loop only runs when
							// it is above zero, this holds exactly when the matched helper was the
							// sole entry, whichever event the earlier helpers served.
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Adds a PostFileTouch handler by opening the connection point if needed, advising a new
		/// helper and keeping its cookie.
		/// </summary>
		public void add_PostFileTouch(_DTalleraCETPxEvents_PostFileTouchEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PostFileTouchDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// The search goes in insertion order. With n helpers, a handler that was never added is
		/// compared against all n, and the method returns with nothing changed.
		/// </summary>
		public void remove_PostFileTouch(_DTalleraCETPxEvents_PostFileTouchEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PostFileTouchDelegate != null) 
									&& (helper.m_PostFileTouchDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Only m_PreFileTouchDelegate is set on the new helper here, and that is the field
		/// remove_PreFileTouch searches.
		/// </summary>
		public void add_PreFileTouch(_DTalleraCETPxEvents_PreFileTouchEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PreFileTouchDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// For a null Handler, the non-null delegates compared here return false from Equals, so
		/// nothing is removed.
		/// </summary>
		public void remove_PreFileTouch(_DTalleraCETPxEvents_PreFileTouchEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PreFileTouchDelegate != null) 
									&& (helper.m_PreFileTouchDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							// The helper leaves the list before Unadvise is called. If Unadvise
							// throws, the list no longer holds the helper, and the lock statement
							// still releases the lock.
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// If Advise throws after Init has run, the connection point stays assigned and the list
		/// stays empty, so the next add reuses that connection point without calling Init again.
		/// </summary>
		public void add_TouchInfo(_DTalleraCETPxEvents_TouchInfoEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_TouchInfoDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Removes one TouchInfo subscription. The connection point is released only when the list
		/// held exactly one helper at the start of the call.
		/// </summary>
		public void remove_TouchInfo(_DTalleraCETPxEvents_TouchInfoEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_TouchInfoDelegate != null) 
									&& (helper.m_TouchInfoDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Subscribes a DeleteInfo handler. The helper list keeps the registration order, which is
		/// the order remove_DeleteInfo searches in.
		/// </summary>
		public void add_DeleteInfo(_DTalleraCETPxEvents_DeleteInfoEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_DeleteInfoDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Removes the earliest DeleteInfo registration equal to Handler and leaves any later
		/// duplicates in place.
		/// </summary>
		public void remove_DeleteInfo(_DTalleraCETPxEvents_DeleteInfoEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_DeleteInfoDelegate != null) 
									&& (helper.m_DeleteInfoDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							// When other helpers remain, the shared connection stays open for
							// them, and only this helper's advise is revoked.
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Registers a PreFilePush handler as its own sink. It is kept apart from any PostFilePush
		/// or FilePushProgress registration, each of which has its own helper and cookie.
		/// </summary>
		public void add_PreFilePush(_DTalleraCETPxEvents_PreFilePushEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PreFilePushDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Looks only at the PreFilePush field of each helper, so handlers for the other
		/// push-related events are never affected by this call.
		/// </summary>
		public void remove_PreFilePush(_DTalleraCETPxEvents_PreFilePushEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PreFilePushDelegate != null) 
									&& (helper.m_PreFilePushDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Adds a PreFilePull handler, following the same open, advise, record-cookie and append
		/// order as the other add methods.
		/// </summary>
		public void add_PreFilePull(_DTalleraCETPxEvents_PreFilePullEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PreFilePullDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Unsubscribes a PreFilePull handler. Its lock covers the read of count and the removal
		/// together, so another thread cannot change the list in between.
		/// </summary>
		public void remove_PreFilePull(_DTalleraCETPxEvents_PreFilePullEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PreFilePullDelegate != null) 
									&& (helper.m_PreFilePullDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							// Once this branch runs, m_aEventSinkHelpers is null, and a later
							// remove of any event reads count as zero and returns at once.
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Subscribes a PreFileMove handler. The cookie from Advise is stored on the helper before
		/// the helper is appended, so every listed helper has its cookie.
		/// </summary>
		public void add_PreFileMove(_DTalleraCETPxEvents_PreFileMoveEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PreFileMoveDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// The first helper whose PreFileMove delegate equals Handler is unadvised and dropped, and
		/// the search ends there.
		/// </summary>
		public void remove_PreFileMove(_DTalleraCETPxEvents_PreFileMoveEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PreFileMoveDelegate != null) 
									&& (helper.m_PreFileMoveDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Adds a PreFileDelete handler. The sink helper is the object handed to the COM source,
		/// and the delegate stored in it is the only link to Handler.
		/// </summary>
		public void add_PreFileDelete(_DTalleraCETPxEvents_PreFileDeleteEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PreFileDeleteDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Removes a PreFileDelete subscription, using the helper's stored cookie to revoke exactly
		/// that advise.
		/// </summary>
		public void remove_PreFileDelete(_DTalleraCETPxEvents_PreFileDeleteEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PreFileDeleteDelegate != null) 
									&& (helper.m_PreFileDeleteDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Registers a PreFileCopy handler with a new helper and cookie, opening the connection
		/// point first when none is open.
		/// </summary>
		public void add_PreFileCopy(_DTalleraCETPxEvents_PreFileCopyEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PreFileCopyDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Searches for the PreFileCopy handler. After a match, the sole-helper test decides
		/// whether the connection point is released as well.
		/// </summary>
		public void remove_PreFileCopy(_DTalleraCETPxEvents_PreFileCopyEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PreFileCopyDelegate != null) 
									&& (helper.m_PreFileCopyDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Subscribes a PostFilePush handler. A handler that is already listed gets a second,
		/// independent advise.
		/// </summary>
		public void add_PostFilePush(_DTalleraCETPxEvents_PostFilePushEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PostFilePushDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Unsubscribes a PostFilePush handler. A handler never added leaves the list and the
		/// connection point untouched.
		/// </summary>
		public void remove_PostFilePush(_DTalleraCETPxEvents_PostFilePushEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PostFilePushDelegate != null) 
									&& (helper.m_PostFilePushDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Adds a PostFilePull handler, going through Init first when m_ConnectionPoint is null.
		/// </summary>
		public void add_PostFilePull(_DTalleraCETPxEvents_PostFilePullEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PostFilePullDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Removes the first PostFilePull helper equal to Handler. When it was the last helper, the
		/// connection point is released and both fields are cleared.
		/// </summary>
		public void remove_PostFilePull(_DTalleraCETPxEvents_PostFilePullEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PostFilePullDelegate != null) 
									&& (helper.m_PostFilePullDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Subscribes a PostFileMove handler. The lock keeps the Init check and the append to the
		/// list together, so two concurrent first subscriptions cannot both run Init.
		/// </summary>
		public void add_PostFileMove(_DTalleraCETPxEvents_PostFileMoveEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PostFileMoveDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Unsubscribes a PostFileMove handler, comparing only that helper field and stopping at
		/// the first equal delegate.
		/// </summary>
		public void remove_PostFileMove(_DTalleraCETPxEvents_PostFileMoveEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PostFileMoveDelegate != null) 
									&& (helper.m_PostFileMoveDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Adds a PostFileDelete handler as a separate sink with its own cookie.
		/// </summary>
		public void add_PostFileDelete(_DTalleraCETPxEvents_PostFileDeleteEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PostFileDeleteDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Removes one PostFileDelete subscription. With helpers [X, Y], count is 2, so removing
		/// either one keeps the connection open for the other.
		/// </summary>
		public void remove_PostFileDelete(_DTalleraCETPxEvents_PostFileDeleteEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PostFileDeleteDelegate != null) 
									&& (helper.m_PostFileDeleteDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Registers a PostFileCopy handler. The new helper is appended at the end of the shared
		/// list.
		/// </summary>
		public void add_PostFileCopy(_DTalleraCETPxEvents_PostFileCopyEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PostFileCopyDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Looks for the PostFileCopy handler in list order and revokes only the first match.
		/// </summary>
		public void remove_PostFileCopy(_DTalleraCETPxEvents_PostFileCopyEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PostFileCopyDelegate != null) 
									&& (helper.m_PostFileCopyDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Subscribes a FilePushProgress handler through a new helper advised on the shared
		/// connection point.
		/// </summary>
		public void add_FilePushProgress(_DTalleraCETPxEvents_FilePushProgressEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_FilePushProgressDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Unsubscribes a FilePushProgress handler. When it was the sole helper, the COM connection
		/// point is released as well.
		/// </summary>
		public void remove_FilePushProgress(_DTalleraCETPxEvents_FilePushProgressEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_FilePushProgressDelegate != null) 
									&& (helper.m_FilePushProgressDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Adds a PushInfo handler, storing the cookie the source returns so that a later remove
		/// can revoke this advise.
		/// </summary>
		public void add_PushInfo(_DTalleraCETPxEvents_PushInfoEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PushInfoDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Removes the first PushInfo helper equal to Handler. Helpers that only carry other events
		/// are passed over.
		/// </summary>
		public void remove_PushInfo(_DTalleraCETPxEvents_PushInfoEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PushInfoDelegate != null) 
									&& (helper.m_PushInfoDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Subscribes a FilePullProgress handler. This goes through Init when the previous last
		/// helper has been removed.
		/// </summary>
		public void add_FilePullProgress(_DTalleraCETPxEvents_FilePullProgressEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_FilePullProgressDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Unsubscribes a FilePullProgress handler. A null or unmatched Handler leaves everything
		/// as it was.
		/// </summary>
		public void remove_FilePullProgress(_DTalleraCETPxEvents_FilePullProgressEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_FilePullProgressDelegate != null) 
									&& (helper.m_FilePullProgressDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Adds a PullInfo handler as a new sink on the shared connection point.
		/// </summary>
		public void add_PullInfo(_DTalleraCETPxEvents_PullInfoEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_PullInfoDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Removes one PullInfo subscription. Matching uses delegate equality, not reference
		/// identity of the delegate object.
		/// </summary>
		public void remove_PullInfo(_DTalleraCETPxEvents_PullInfoEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_PullInfoDelegate != null) 
									&& (helper.m_PullInfoDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Subscribes a MoveInfo handler. Each subscription gets a distinct helper and cookie from
		/// Advise.
		/// </summary>
		public void add_MoveInfo(_DTalleraCETPxEvents_MoveInfoEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_MoveInfoDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Unsubscribes the earliest MoveInfo registration equal to Handler and releases the
		/// connection point when that was the only helper.
		/// </summary>
		public void remove_MoveInfo(_DTalleraCETPxEvents_MoveInfoEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_MoveInfoDelegate != null) 
									&& (helper.m_MoveInfoDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}
		
		/// <summary>
		/// Adds a CopyInfo handler, opening the connection point first when none is open.
		/// </summary>
		public void add_CopyInfo(_DTalleraCETPxEvents_CopyInfoEventHandler Handler)
		{
			lock(this)
			{
				if ((m_ConnectionPoint == null))
				{
					Init();
				}
				_DTalleraCETPxEvents_SinkHelper helper = new _DTalleraCETPxEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(helper,  out cookie);
				helper.m_dwCookie = cookie;
				helper.m_CopyInfoDelegate = Handler;
				m_aEventSinkHelpers.Add(helper);
			}
		}
		
		/// <summary>
		/// Removes a CopyInfo handler. The scan ends at the first match, and the sole-helper test
		/// governs the release of the COM object.
		/// </summary>
		public void remove_CopyInfo(_DTalleraCETPxEvents_CopyInfoEventHandler Handler)
		{
			lock(this)
			{
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do 
					{
						_DTalleraCETPxEvents_SinkHelper helper = ((_DTalleraCETPxEvents_SinkHelper)(m_aEventSinkHelpers[index]));
						if (((helper.m_CopyInfoDelegate != null) 
									&& (helper.m_CopyInfoDelegate.Equals(Handler) == true)))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index = (index + 1);
					}
					while (index < count);
				}
			}
		}


        /// <summary>
        /// Takes the control object. Nothing is connected until the first add method runs.
        /// </summary>
        public _DTalleraCETPxEvents_EventProvider(object controlUnknown)
        {

            // The cast throws InvalidCastException when controlUnknown does not implement the
            // container interface. A null argument is stored as null, and the first add then fails
            // inside Init when it calls FindConnectionPoint.
            m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)controlUnknown;
        }
        #region IDisposable Members

        /// <summary>
        /// Calls Finalize on this instance through reflection, then tells the garbage collector not
        /// to finalize the object.
        /// </summary>
        public void Dispose()
        {
            // GetMethod with the Instance and NonPublic flags finds the protected Finalize
            // declared on object, and Invoke calls it on this instance with no arguments.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Suppressing finalization after the explicit call keeps the garbage collector from
            // running the finalizer a second time.
            System.GC.SuppressFinalize(this);
        }

        #endregion
    }
}
