using System;
using System.Security.Permissions;
using System.Runtime.InteropServices;
namespace MSComCtl2
{
#pragma warning disable 108
	[Guid("603c7e80-87c2-11d1-8be3-0000f8754da1"), ClassInterface(ClassInterfaceType.None)]
	public class UpDown : __UpDown, DUpDownEvents_Event
	{
		/// <summary>
		/// Connection point for the events interface. It is null until the first handler is added,
		/// and again after the last one is removed.
		/// </summary>
		private UCOMIConnectionPoint m_DUpDownEventsCP = null;
		/// <summary>
		/// One sink helper per subscription, each with its own Advise cookie. It is null exactly
		/// when m_DUpDownEventsCP is null.
		/// </summary>
		private System.Collections.ArrayList m_aDUpDownEventsHelpers = null;

		// Attaches a helper object to the supplied connection point.
		private void InitDUpDownEvents()
		{
			// Receives the connection point found for the events interface.
			UCOMIConnectionPoint pNewCP = null;
			// The cast asks the COM object for its connection point container rather than doing a
			// managed type check.
			UCOMIConnectionPointContainer pCPContainer = (UCOMIConnectionPointContainer)this;
			// The IID for this connection point is the GUID of the
			// events interface.
			Guid struuid = new Guid(new byte[16] 
			{
				127,126,60,96,194,135,209,17,139,227,0,0,248,117,77,161  
			});
			// The bytes follow the Guid(byte[]) layout, where the first 4, 2 and 2 bytes are
			// little-endian. Reordering them would change the IID that is looked up.
			pCPContainer.FindConnectionPoint(ref struuid, out pNewCP);
			m_DUpDownEventsCP = pNewCP;
			// A fresh list is created each time the connection point is re-created. This keeps
			// helpers and connection point in step.
			m_aDUpDownEventsHelpers = new System.Collections.ArrayList();
		}

		// Attach/Detach methods for the OLEDragDrop event		
		override public event DUpDownEvents_OLEDragDropEventHandler OLEDragDrop	
		{
			// Every add makes its own helper and its own Advise call, even when the same delegate
			// is added twice. Each such subscription must be removed separately.
			add 
			{		
				// To assure thread safety, lock this object while subscribing.
				lock(this)
				{
					// The connection point is re-created lazily, including after the last remove
					// has torn it down.
					if (null == m_DUpDownEventsCP)
						InitDUpDownEvents();

					// Create and initialize the helper object.
					DUpDownEvents_SinkHelper aHelper = new DUpDownEvents_SinkHelper();
					// This cookie is the only handle for Unadvise later, so it must be stored on
					// the helper.
					int dwCookie = 0;
					// If Advise throws, the helper is never stored, so the list and the native
					// connections stay in step.
					m_DUpDownEventsCP.Advise(aHelper, out dwCookie);
					// The cookie is set before the helper is stored, so any later remove that
					// finds the helper can unadvise it.
					aHelper.m_dwCookie = dwCookie;
					// Hook up the specified handler.
					aHelper.m_OLEDragDropDelegate = value;
					// Store the helper object in the helper collection
					m_aDUpDownEventsHelpers.Add (aHelper);
				}
			}	
			// Only the first helper whose handler for this event equals value is detached. A
			// handler that was added twice needs two removes.
			remove	
			{		
				// To assure thread safety, lock this object while unsubscribing.
				lock(this)
				{
					// The count is taken before removal. It also tells whether this helper was the
					// only one left.
					int nHelperCount = (null == m_aDUpDownEventsHelpers) ? 0 : m_aDUpDownEventsHelpers.Count;
					// Find the helper with the specified delegate and unadvise it.
					for (int iHelper = 0; iHelper < nHelperCount; iHelper++)
					{
						// Helpers made for other events have this delegate null and are skipped by
						// the check below.
						DUpDownEvents_SinkHelper aHelper = (DUpDownEvents_SinkHelper) m_aDUpDownEventsHelpers[iHelper];
						// Equals compares target and method, so an equal but distinct delegate
						// instance also matches.
						if (null != aHelper.m_OLEDragDropDelegate && aHelper.m_OLEDragDropDelegate.Equals(value))
						{
							// The helper is dropped from the list before Unadvise.
							m_aDUpDownEventsHelpers.RemoveAt(iHelper);							
							// After Unadvise the control stops calling this helper.
							m_DUpDownEventsCP.Unadvise(aHelper.m_dwCookie);
							// If this is the last subscription, tear down the connection 
							// point. This is not strictly necessary, but helps in performance 
							// critical scenarios.
							if (nHelperCount == 1)
							{
								// Nulling the connection point makes the next add call
								// InitDUpDownEvents again.
								m_DUpDownEventsCP=null;
								// The list is nulled together with the connection point, keeping
								// the two fields consistent.
								m_aDUpDownEventsHelpers=null;
							}		
							// Leaving right after RemoveAt means the shifted indexes and the stale
							// count are never used again.
							break; 
						}
					}
				}
			}
		}

		// Attach/Detach methods for the OLEDragOver event		
		override public event DUpDownEvents_OLEDragOverEventHandler OLEDragOver	
		{
			// Same pattern as OLEDragDrop: one helper and one Advise per added handler.
			add 
			{		
				// To assure thread safety, lock this object while subscribing.
				lock(this)
				{
					if (null == m_DUpDownEventsCP)
						InitDUpDownEvents();

					// Create and initialize the helper object.
					DUpDownEvents_SinkHelper aHelper = new DUpDownEvents_SinkHelper();
					int dwCookie = 0;
					// The cookie from Advise is kept on the helper for Unadvise.
					m_DUpDownEventsCP.Advise(aHelper, out dwCookie);
					aHelper.m_dwCookie = dwCookie;
					// Hook up the specified handler.
					aHelper.m_OLEDragOverDelegate = value;
					// Store the helper object in the helper collection
					m_aDUpDownEventsHelpers.Add (aHelper);
				}
			}	
			// Removes only the first helper whose OLEDragOver handler equals value.
			remove	
			{		
				// To assure thread safety, lock this object while unsubscribing.
				lock(this)
				{
					int nHelperCount = (null == m_aDUpDownEventsHelpers) ? 0 : m_aDUpDownEventsHelpers.Count;
					// Find the helper with the specified delegate and unadvise it.
					for (int iHelper = 0; iHelper < nHelperCount; iHelper++)
					{
						DUpDownEvents_SinkHelper aHelper = (DUpDownEvents_SinkHelper) m_aDUpDownEventsHelpers[iHelper];
						if (null != aHelper.m_OLEDragOverDelegate && aHelper.m_OLEDragOverDelegate.Equals(value))
						{
							m_aDUpDownEventsHelpers.RemoveAt(iHelper);							
							m_DUpDownEventsCP.Unadvise(aHelper.m_dwCookie);
							// If this is the last subscription, tear down the connection 
							// point. This is not strictly necessary, but helps in performance 
							// critical scenarios.
							if (nHelperCount == 1)
							{
								// After the last helper goes, both fields are reset so the next
								// add starts over.
								m_DUpDownEventsCP=null;
								m_aDUpDownEventsHelpers=null;
							}		
							break; 
						}
					}
				}
			}
		}

		// Attach/Detach methods for the OLECompleteDrag event		
		override public event DUpDownEvents_OLECompleteDragEventHandler OLECompleteDrag	
		{
			// Same pattern as OLEDragDrop: one helper and one Advise per added handler.
			add 
			{		
				// To assure thread safety, lock this object while subscribing.
				lock(this)
				{
					if (null == m_DUpDownEventsCP)
						InitDUpDownEvents();

					// Create and initialize the helper object.
					DUpDownEvents_SinkHelper aHelper = new DUpDownEvents_SinkHelper();
					int dwCookie = 0;
					// The cookie from Advise is kept on the helper for Unadvise.
					m_DUpDownEventsCP.Advise(aHelper, out dwCookie);
					aHelper.m_dwCookie = dwCookie;
					// Hook up the specified handler.
					aHelper.m_OLECompleteDragDelegate = value;
					// Store the helper object in the helper collection
					m_aDUpDownEventsHelpers.Add (aHelper);
				}
			}	
			// Removes only the first helper whose OLECompleteDrag handler equals value.
			remove	
			{		
				// To assure thread safety, lock this object while unsubscribing.
				lock(this)
				{
					int nHelperCount = (null == m_aDUpDownEventsHelpers) ? 0 : m_aDUpDownEventsHelpers.Count;
					// Find the helper with the specified delegate and unadvise it.
					for (int iHelper = 0; iHelper < nHelperCount; iHelper++)
					{
						DUpDownEvents_SinkHelper aHelper = (DUpDownEvents_SinkHelper) m_aDUpDownEventsHelpers[iHelper];
						if (null != aHelper.m_OLECompleteDragDelegate && aHelper.m_OLECompleteDragDelegate.Equals(value))
						{
							m_aDUpDownEventsHelpers.RemoveAt(iHelper);							
							m_DUpDownEventsCP.Unadvise(aHelper.m_dwCookie);
							// If this is the last subscription, tear down the connection 
							// point. This is not strictly necessary, but helps in performance 
							// critical scenarios.
							if (nHelperCount == 1)
							{
								// After the last helper goes, both fields are reset so the next
								// add starts over.
								m_DUpDownEventsCP=null;
								m_aDUpDownEventsHelpers=null;
							}		
							break; 
						}
					}
				}
			}
		}

		// Attach/Detach methods for the OLESetData event		
		override public event DUpDownEvents_OLESetDataEventHandler OLESetData	
		{
			// Same pattern as OLEDragDrop: one helper and one Advise per added handler.
			add 
			{		
				// To assure thread safety, lock this object while subscribing.
				lock(this)
				{
					if (null == m_DUpDownEventsCP)
						InitDUpDownEvents();

					// Create and initialize the helper object.
					DUpDownEvents_SinkHelper aHelper = new DUpDownEvents_SinkHelper();
					int dwCookie = 0;
					// The cookie from Advise is kept on the helper for Unadvise.
					m_DUpDownEventsCP.Advise(aHelper, out dwCookie);
					aHelper.m_dwCookie = dwCookie;
					// Hook up the specified handler.
					aHelper.m_OLESetDataDelegate = value;
					// Store the helper object in the helper collection
					m_aDUpDownEventsHelpers.Add (aHelper);
				}
			}	
			// Removes only the first helper whose OLESetData handler equals value.
			remove	
			{		
				// To assure thread safety, lock this object while unsubscribing.
				lock(this)
				{
					int nHelperCount = (null == m_aDUpDownEventsHelpers) ? 0 : m_aDUpDownEventsHelpers.Count;
					// Find the helper with the specified delegate and unadvise it.
					for (int iHelper = 0; iHelper < nHelperCount; iHelper++)
					{
						DUpDownEvents_SinkHelper aHelper = (DUpDownEvents_SinkHelper) m_aDUpDownEventsHelpers[iHelper];
						if (null != aHelper.m_OLESetDataDelegate && aHelper.m_OLESetDataDelegate.Equals(value))
						{
							m_aDUpDownEventsHelpers.RemoveAt(iHelper);							
							m_DUpDownEventsCP.Unadvise(aHelper.m_dwCookie);
							// If this is the last subscription, tear down the connection 
							// point. This is not strictly necessary, but helps in performance 
							// critical scenarios.
							if (nHelperCount == 1)
							{
								// After the last helper goes, both fields are reset so the next
								// add starts over.
								m_DUpDownEventsCP=null;
								m_aDUpDownEventsHelpers=null;
							}		
							break; 
						}
					}
				}
			}
		}

		// Attach/Detach methods for the OLEGiveFeedback event		
		override public event DUpDownEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback	
		{
			// Same pattern as OLEDragDrop: one helper and one Advise per added handler.
			add 
			{		
				// To assure thread safety, lock this object while subscribing.
				lock(this)
				{
					if (null == m_DUpDownEventsCP)
						InitDUpDownEvents();

					// Create and initialize the helper object.
					DUpDownEvents_SinkHelper aHelper = new DUpDownEvents_SinkHelper();
					int dwCookie = 0;
					// The cookie from Advise is kept on the helper for Unadvise.
					m_DUpDownEventsCP.Advise(aHelper, out dwCookie);
					aHelper.m_dwCookie = dwCookie;
					// Hook up the specified handler.
					aHelper.m_OLEGiveFeedbackDelegate = value;
					// Store the helper object in the helper collection
					m_aDUpDownEventsHelpers.Add (aHelper);
				}
			}	
			// Removes only the first helper whose OLEGiveFeedback handler equals value.
			remove	
			{		
				// To assure thread safety, lock this object while unsubscribing.
				lock(this)
				{
					int nHelperCount = (null == m_aDUpDownEventsHelpers) ? 0 : m_aDUpDownEventsHelpers.Count;
					// Find the helper with the specified delegate and unadvise it.
					for (int iHelper = 0; iHelper < nHelperCount; iHelper++)
					{
						DUpDownEvents_SinkHelper aHelper = (DUpDownEvents_SinkHelper) m_aDUpDownEventsHelpers[iHelper];
						if (null != aHelper.m_OLEGiveFeedbackDelegate && aHelper.m_OLEGiveFeedbackDelegate.Equals(value))
						{
							m_aDUpDownEventsHelpers.RemoveAt(iHelper);							
							m_DUpDownEventsCP.Unadvise(aHelper.m_dwCookie);
							// If this is the last subscription, tear down the connection 
							// point. This is not strictly necessary, but helps in performance 
							// critical scenarios.
							if (nHelperCount == 1)
							{
								// After the last helper goes, both fields are reset so the next
								// add starts over.
								m_DUpDownEventsCP=null;
								m_aDUpDownEventsHelpers=null;
							}		
							break; 
						}
					}
				}
			}
		}

		// Attach/Detach methods for the OLEStartDrag event		
		override public event DUpDownEvents_OLEStartDragEventHandler OLEStartDrag	
		{
			// Same pattern as OLEDragDrop: one helper and one Advise per added handler.
			add 
			{		
				// To assure thread safety, lock this object while subscribing.
				lock(this)
				{
					if (null == m_DUpDownEventsCP)
						InitDUpDownEvents();

					// Create and initialize the helper object.
					DUpDownEvents_SinkHelper aHelper = new DUpDownEvents_SinkHelper();
					int dwCookie = 0;
					// The cookie from Advise is kept on the helper for Unadvise.
					m_DUpDownEventsCP.Advise(aHelper, out dwCookie);
					aHelper.m_dwCookie = dwCookie;
					// Hook up the specified handler.
					aHelper.m_OLEStartDragDelegate = value;
					// Store the helper object in the helper collection
					m_aDUpDownEventsHelpers.Add (aHelper);
				}
			}	
			// Removes only the first helper whose OLEStartDrag handler equals value.
			remove	
			{		
				// To assure thread safety, lock this object while unsubscribing.
				lock(this)
				{
					int nHelperCount = (null == m_aDUpDownEventsHelpers) ? 0 : m_aDUpDownEventsHelpers.Count;
					// Find the helper with the specified delegate and unadvise it.
					for (int iHelper = 0; iHelper < nHelperCount; iHelper++)
					{
						DUpDownEvents_SinkHelper aHelper = (DUpDownEvents_SinkHelper) m_aDUpDownEventsHelpers[iHelper];
						if (null != aHelper.m_OLEStartDragDelegate && aHelper.m_OLEStartDragDelegate.Equals(value))
						{
							m_aDUpDownEventsHelpers.RemoveAt(iHelper);							
							m_DUpDownEventsCP.Unadvise(aHelper.m_dwCookie);
							// If this is the last subscription, tear down the connection 
							// point. This is not strictly necessary, but helps in performance 
							// critical scenarios.
							if (nHelperCount == 1)
							{
								// After the last helper goes, both fields are reset so the next
								// add starts over.
								m_DUpDownEventsCP=null;
								m_aDUpDownEventsHelpers=null;
							}		
							break; 
						}
					}
				}
			}
		}

		// Attach/Detach methods for the MouseUp event		
		override public event DUpDownEvents_MouseUpEventHandler MouseUp	
		{
			// Same pattern as OLEDragDrop: one helper and one Advise per added handler.
			add 
			{		
				// To assure thread safety, lock this object while subscribing.
				lock(this)
				{
					if (null == m_DUpDownEventsCP)
						InitDUpDownEvents();

					// Create and initialize the helper object.
					DUpDownEvents_SinkHelper aHelper = new DUpDownEvents_SinkHelper();
					int dwCookie = 0;
					// The cookie from Advise is kept on the helper for Unadvise.
					m_DUpDownEventsCP.Advise(aHelper, out dwCookie);
					aHelper.m_dwCookie = dwCookie;
					// Hook up the specified handler.
					aHelper.m_MouseUpDelegate = value;
					// Store the helper object in the helper collection
					m_aDUpDownEventsHelpers.Add (aHelper);
				}
			}	
			// Removes only the first helper whose MouseUp handler equals value.
			remove	
			{		
				// To assure thread safety, lock this object while unsubscribing.
				lock(this)
				{
					int nHelperCount = (null == m_aDUpDownEventsHelpers) ? 0 : m_aDUpDownEventsHelpers.Count;
					// Find the helper with the specified delegate and unadvise it.
					for (int iHelper = 0; iHelper < nHelperCount; iHelper++)
					{
						DUpDownEvents_SinkHelper aHelper = (DUpDownEvents_SinkHelper) m_aDUpDownEventsHelpers[iHelper];
						if (null != aHelper.m_MouseUpDelegate && aHelper.m_MouseUpDelegate.Equals(value))
						{
							m_aDUpDownEventsHelpers.RemoveAt(iHelper);							
							m_DUpDownEventsCP.Unadvise(aHelper.m_dwCookie);
							// If this is the last subscription, tear down the connection 
							// point. This is not strictly necessary, but helps in performance 
							// critical scenarios.
							if (nHelperCount == 1)
							{
								// After the last helper goes, both fields are reset so the next
								// add starts over.
								m_DUpDownEventsCP=null;
								m_aDUpDownEventsHelpers=null;
							}		
							break; 
						}
					}
				}
			}
		}

		// Attach/Detach methods for the MouseMove event		
		override public event DUpDownEvents_MouseMoveEventHandler MouseMove	
		{
			// Same pattern as OLEDragDrop: one helper and one Advise per added handler.
			add 
			{		
				// To assure thread safety, lock this object while subscribing.
				lock(this)
				{
					if (null == m_DUpDownEventsCP)
						InitDUpDownEvents();

					// Create and initialize the helper object.
					DUpDownEvents_SinkHelper aHelper = new DUpDownEvents_SinkHelper();
					int dwCookie = 0;
					// The cookie from Advise is kept on the helper for Unadvise.
					m_DUpDownEventsCP.Advise(aHelper, out dwCookie);
					aHelper.m_dwCookie = dwCookie;
					// Hook up the specified handler.
					aHelper.m_MouseMoveDelegate = value;
					// Store the helper object in the helper collection
					m_aDUpDownEventsHelpers.Add (aHelper);
				}
			}	
			// Removes only the first helper whose MouseMove handler equals value.
			remove	
			{		
				// To assure thread safety, lock this object while unsubscribing.
				lock(this)
				{
					int nHelperCount = (null == m_aDUpDownEventsHelpers) ? 0 : m_aDUpDownEventsHelpers.Count;
					// Find the helper with the specified delegate and unadvise it.
					for (int iHelper = 0; iHelper < nHelperCount; iHelper++)
					{
						DUpDownEvents_SinkHelper aHelper = (DUpDownEvents_SinkHelper) m_aDUpDownEventsHelpers[iHelper];
						if (null != aHelper.m_MouseMoveDelegate && aHelper.m_MouseMoveDelegate.Equals(value))
						{
							m_aDUpDownEventsHelpers.RemoveAt(iHelper);							
							m_DUpDownEventsCP.Unadvise(aHelper.m_dwCookie);
							// If this is the last subscription, tear down the connection 
							// point. This is not strictly necessary, but helps in performance 
							// critical scenarios.
							if (nHelperCount == 1)
							{
								// After the last helper goes, both fields are reset so the next
								// add starts over.
								m_DUpDownEventsCP=null;
								m_aDUpDownEventsHelpers=null;
							}		
							break; 
						}
					}
				}
			}
		}

		// Attach/Detach methods for the MouseDown event		
		override public event DUpDownEvents_MouseDownEventHandler MouseDown	
		{
			// Same pattern as OLEDragDrop: one helper and one Advise per added handler.
			add 
			{		
				// To assure thread safety, lock this object while subscribing.
				lock(this)
				{
					if (null == m_DUpDownEventsCP)
						InitDUpDownEvents();

					// Create and initialize the helper object.
					DUpDownEvents_SinkHelper aHelper = new DUpDownEvents_SinkHelper();
					int dwCookie = 0;
					// The cookie from Advise is kept on the helper for Unadvise.
					m_DUpDownEventsCP.Advise(aHelper, out dwCookie);
					aHelper.m_dwCookie = dwCookie;
					// Hook up the specified handler.
					aHelper.m_MouseDownDelegate = value;
					// Store the helper object in the helper collection
					m_aDUpDownEventsHelpers.Add (aHelper);
				}
			}	
			// Removes only the first helper whose MouseDown handler equals value.
			remove	
			{		
				// To assure thread safety, lock this object while unsubscribing.
				lock(this)
				{
					int nHelperCount = (null == m_aDUpDownEventsHelpers) ? 0 : m_aDUpDownEventsHelpers.Count;
					// Find the helper with the specified delegate and unadvise it.
					for (int iHelper = 0; iHelper < nHelperCount; iHelper++)
					{
						DUpDownEvents_SinkHelper aHelper = (DUpDownEvents_SinkHelper) m_aDUpDownEventsHelpers[iHelper];
						if (null != aHelper.m_MouseDownDelegate && aHelper.m_MouseDownDelegate.Equals(value))
						{
							m_aDUpDownEventsHelpers.RemoveAt(iHelper);							
							m_DUpDownEventsCP.Unadvise(aHelper.m_dwCookie);
							// If this is the last subscription, tear down the connection 
							// point. This is not strictly necessary, but helps in performance 
							// critical scenarios.
							if (nHelperCount == 1)
							{
								// After the last helper goes, both fields are reset so the next
								// add starts over.
								m_DUpDownEventsCP=null;
								m_aDUpDownEventsHelpers=null;
							}		
							break; 
						}
					}
				}
			}
		}

		// Attach/Detach methods for the UpClick event		
		override public event DUpDownEvents_UpClickEventHandler UpClick	
		{
			// Same pattern as OLEDragDrop: one helper and one Advise per added handler.
			add 
			{		
				// To assure thread safety, lock this object while subscribing.
				lock(this)
				{
					if (null == m_DUpDownEventsCP)
						InitDUpDownEvents();

					// Create and initialize the helper object.
					DUpDownEvents_SinkHelper aHelper = new DUpDownEvents_SinkHelper();
					int dwCookie = 0;
					// The cookie from Advise is kept on the helper for Unadvise.
					m_DUpDownEventsCP.Advise(aHelper, out dwCookie);
					aHelper.m_dwCookie = dwCookie;
					// Hook up the specified handler.
					aHelper.m_UpClickDelegate = value;
					// Store the helper object in the helper collection
					m_aDUpDownEventsHelpers.Add (aHelper);
				}
			}	
			// Removes only the first helper whose UpClick handler equals value.
			remove	
			{		
				// To assure thread safety, lock this object while unsubscribing.
				lock(this)
				{
					int nHelperCount = (null == m_aDUpDownEventsHelpers) ? 0 : m_aDUpDownEventsHelpers.Count;
					// Find the helper with the specified delegate and unadvise it.
					for (int iHelper = 0; iHelper < nHelperCount; iHelper++)
					{
						DUpDownEvents_SinkHelper aHelper = (DUpDownEvents_SinkHelper) m_aDUpDownEventsHelpers[iHelper];
						if (null != aHelper.m_UpClickDelegate && aHelper.m_UpClickDelegate.Equals(value))
						{
							m_aDUpDownEventsHelpers.RemoveAt(iHelper);							
							m_DUpDownEventsCP.Unadvise(aHelper.m_dwCookie);
							// If this is the last subscription, tear down the connection 
							// point. This is not strictly necessary, but helps in performance 
							// critical scenarios.
							if (nHelperCount == 1)
							{
								// After the last helper goes, both fields are reset so the next
								// add starts over.
								m_DUpDownEventsCP=null;
								m_aDUpDownEventsHelpers=null;
							}		
							break; 
						}
					}
				}
			}
		}

		// Attach/Detach methods for the DownClick event		
		override public event DUpDownEvents_DownClickEventHandler DownClick	
		{
			// Same pattern as OLEDragDrop: one helper and one Advise per added handler.
			add 
			{		
				// To assure thread safety, lock this object while subscribing.
				lock(this)
				{
					if (null == m_DUpDownEventsCP)
						InitDUpDownEvents();

					// Create and initialize the helper object.
					DUpDownEvents_SinkHelper aHelper = new DUpDownEvents_SinkHelper();
					int dwCookie = 0;
					// The cookie from Advise is kept on the helper for Unadvise.
					m_DUpDownEventsCP.Advise(aHelper, out dwCookie);
					aHelper.m_dwCookie = dwCookie;
					// Hook up the specified handler.
					aHelper.m_DownClickDelegate = value;
					// Store the helper object in the helper collection
					m_aDUpDownEventsHelpers.Add (aHelper);
				}
			}	
			// Removes only the first helper whose DownClick handler equals value.
			remove	
			{		
				// To assure thread safety, lock this object while unsubscribing.
				lock(this)
				{
					int nHelperCount = (null == m_aDUpDownEventsHelpers) ? 0 : m_aDUpDownEventsHelpers.Count;
					// Find the helper with the specified delegate and unadvise it.
					for (int iHelper = 0; iHelper < nHelperCount; iHelper++)
					{
						DUpDownEvents_SinkHelper aHelper = (DUpDownEvents_SinkHelper) m_aDUpDownEventsHelpers[iHelper];
						if (null != aHelper.m_DownClickDelegate && aHelper.m_DownClickDelegate.Equals(value))
						{
							m_aDUpDownEventsHelpers.RemoveAt(iHelper);							
							m_DUpDownEventsCP.Unadvise(aHelper.m_dwCookie);
							// If this is the last subscription, tear down the connection 
							// point. This is not strictly necessary, but helps in performance 
							// critical scenarios.
							if (nHelperCount == 1)
							{
								// After the last helper goes, both fields are reset so the next
								// add starts over.
								m_DUpDownEventsCP=null;
								m_aDUpDownEventsHelpers=null;
							}		
							break; 
						}
					}
				}
			}
		}

		// Attach/Detach methods for the Change event		
		override public event DUpDownEvents_ChangeEventHandler Change	
		{
			// Same pattern as OLEDragDrop: one helper and one Advise per added handler.
			add 
			{		
				// To assure thread safety, lock this object while subscribing.
				lock(this)
				{
					if (null == m_DUpDownEventsCP)
						InitDUpDownEvents();

					// Create and initialize the helper object.
					DUpDownEvents_SinkHelper aHelper = new DUpDownEvents_SinkHelper();
					int dwCookie = 0;
					// The cookie from Advise is kept on the helper for Unadvise.
					m_DUpDownEventsCP.Advise(aHelper, out dwCookie);
					aHelper.m_dwCookie = dwCookie;
					// Hook up the specified handler.
					aHelper.m_ChangeDelegate = value;
					// Store the helper object in the helper collection
					m_aDUpDownEventsHelpers.Add (aHelper);
				}
			}	
			// Removes only the first helper whose Change handler equals value.
			remove	
			{		
				// To assure thread safety, lock this object while unsubscribing.
				lock(this)
				{
					int nHelperCount = (null == m_aDUpDownEventsHelpers) ? 0 : m_aDUpDownEventsHelpers.Count;
					// Find the helper with the specified delegate and unadvise it.
					for (int iHelper = 0; iHelper < nHelperCount; iHelper++)
					{
						DUpDownEvents_SinkHelper aHelper = (DUpDownEvents_SinkHelper) m_aDUpDownEventsHelpers[iHelper];
						if (null != aHelper.m_ChangeDelegate && aHelper.m_ChangeDelegate.Equals(value))
						{
							m_aDUpDownEventsHelpers.RemoveAt(iHelper);							
							m_DUpDownEventsCP.Unadvise(aHelper.m_dwCookie);
							// If this is the last subscription, tear down the connection 
							// point. This is not strictly necessary, but helps in performance 
							// critical scenarios.
							if (nHelperCount == 1)
							{
								// After the last helper goes, both fields are reset so the next
								// add starts over.
								m_DUpDownEventsCP=null;
								m_aDUpDownEventsHelpers=null;
							}		
							break; 
						}
					}
				}
			}
		}

	}
#pragma warning restore 108
}
