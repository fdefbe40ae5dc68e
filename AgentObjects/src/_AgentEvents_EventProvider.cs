using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Security.Permissions;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Collections;

namespace AgentObjects
{
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed partial class _AgentEvents_EventProvider : _AgentEvents_Event, IDisposable
    {
        //private class member variables
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per attached handler, across all events. It is null before the
        /// first add and again after the last removal, and it is only read or changed under the
        /// lock on this instance.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Shared by every event. It is non-null from the first successful Init until the last
        /// handler is removed, and null means the next add must call Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        //*************************************************************************
        //Method: _AgentEvents_EventProvider
        //
        //Purpose: inits event source by finding the connection point
        //
        //Parameters: pointer to the latebinding object that is the event source
        //
        //Return: none
        //*************************************************************************
        public _AgentEvents_EventProvider(Object Source)
        {
            // Casting a COM object to this interface queries the source for it and throws
            // InvalidCastException if it is not supported. No connection work happens here; the
            // connection point is looked up on the first add. A null Source passes the cast and
            // fails only when an add calls Init.
            m_ConnectionPointContainer = (IConnectionPointContainer)Source;
        }

        //*************************************************************************
        //Method Init:
        //
        //Purpose: Common initialization code called by Advise
        //
        //Parameters: none
        //
        //*************************************************************************
        private void Init()
        {
            //local variables
            IConnectionPoint tmpConnectionPoint = null;
            // This names the outgoing event interface this provider subscribes to. Advise fails
            // for any sink that does not implement the interface named by the connection point, so
            // this must match the sink helper's event interface.
            Guid tmpGuid = new Guid(
                unchecked((int)0xf5be8bd4), 
                0x7de6, 
                0x11d0, 
                new byte[8] {145, 254, 0, 192, 79, 215, 1, 165}
            )
            ;

            //find the connection point
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpGuid, out tmpConnectionPoint);
            // FindConnectionPoint reports failure as an exception, so this line is reached only
            // after a successful lookup. The list is created after it, so a failed lookup leaves
            // both fields unchanged.
            m_ConnectionPoint = tmpConnectionPoint;

            //create the event collection 
            m_aEventSinkHelpers = new ArrayList();
        }

        //
        // Explicit implementation of ActivateInput event
        //

        //*************************************************************************
        //Method:  ActivateInput_Event.add AgentEvents_ActivateInputEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to ActivateInput event.
        /// </summary>
        /// <param name="d">AgentEvents_ActivateInputEventHandler delegate to add.</param>
        public void add_ActivateInput(_AgentEvents_ActivateInputEventHandler d)
        {
            //locals
            int tmpCookie;
            // One helper per handler. A helper is never shared between events or between handlers.
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            // The try starts after Enter, so Exit is reached only when the lock was taken.
            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    // Init runs on the first add of any event, and again after the last handler of
                    // all events has been removed. If the lookup throws, both fields stay as they
                    // were and the next add retries.
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // Each handler gets its own sink and its own subscription. Adding the same
                // delegate twice advises two sinks and stores two entries with different cookies,
                // and one remove call then takes away only the first of them. If Advise throws,
                // the helper never reaches the list, and the finally block still releases the
                // lock.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                // The cookie is the only record of this subscription. remove_ActivateInput passes
                // it to Unadvise, so it has to live on the helper that is kept in the list.
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only this event's field is set, and remove_ActivateInput finds the entry again
                // by comparing it. A null d is advised and stored like any other.
                tmpSinkHelper.m_ActivateInputDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: ActivateInput_Event.remove AgentEvents_ActivateInputEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from ActivateInput event.
        /// </summary>
        /// <param name="d">AgentEvents_ActivateInputEventHandler delegate to remove.</param>
        public void remove_ActivateInput(_AgentEvents_ActivateInputEventHandler d)
        {
            // Every add and remove method locks this same instance, so the list, the cookies and
            // the connection point field change as one step for any thread. Enter comes before the
            // try so that the finally only calls Exit once the lock is actually held.
            System.Threading.Monitor.Enter(this);
            try
            {
                // Null means no handler has been added since construction, or the last one was
                // already removed. There is nothing to unadvise and the call does nothing.
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    // A linear search over all helpers, whatever event they were created for.
                    for (int i = 0; i < imax; i++)
                    {
                        // The cast holds because only the add methods put items into this list,
                        // and they add nothing but sink helpers.
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Each add method assigns only its own event's field on a fresh helper,
                        // and no other add method assigns this one, so entries made for other
                        // events are skipped by the null check before Equals is called. Delegate
                        // equality compares target and method, so a new delegate built from the
                        // same instance and method matches the stored one. A null d never matches.
                        if ((tmpHelper.m_ActivateInputDelegate != null) && tmpHelper.m_ActivateInputDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // imax is the count taken before RemoveAt, so imax == 1 means the
                                // entry just removed was the last one and the list is now empty.
                                // For example, with three handlers attached, the first removal
                                // sees imax == 3 and keeps the connection point, and the third
                                // sees imax == 1 and releases it. The count covers handlers of
                                // every event, not only this one.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                // With this field null, the next add of any event calls Init
                                // again, which looks up the connection point afresh and starts a
                                // new list.
                                m_ConnectionPoint = null;
                                // Both fields go back to null together, the same state as before
                                // the first add. The null check at the top of every remove method
                                // relies on this.
                                m_aEventSinkHelpers = null;
                            }
                            // The loop has to stop here. After RemoveAt the list is one shorter
                            // and imax is stale. With two entries and a match at index 0, carrying
                            // on would read index 1 of a one-element list and throw
                            // ArgumentOutOfRangeException. Stopping also means one call removes
                            // only the first matching entry.
                            break;
                        }
                    }
                }
            }
            finally
            {
                // Exit sits in finally so the lock is released even when Unadvise or
                // ReleaseComObject throws.
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of DeactivateInput event
        //

        //*************************************************************************
        //Method:  DeactivateInput_Event.add AgentEvents_DeactivateInputEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to DeactivateInput event.
        /// </summary>
        /// <param name="d">AgentEvents_DeactivateInputEventHandler delegate to add.</param>
        public void add_DeactivateInput(_AgentEvents_DeactivateInputEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    // Runs when no connection point is held yet, whichever event's add comes
                    // first.
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // A new sink and cookie for this handler alone. Adding the same delegate again
                // advises a second sink.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only the DeactivateInput field is set, and that is the field
                // remove_DeactivateInput searches for.
                tmpSinkHelper.m_DeactivateInputDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: DeactivateInput_Event.remove AgentEvents_DeactivateInputEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from DeactivateInput event.
        /// </summary>
        /// <param name="d">AgentEvents_DeactivateInputEventHandler delegate to remove.</param>
        public void remove_DeactivateInput(_AgentEvents_DeactivateInputEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Entries created by other events' add methods never have this field
                        // assigned, so they are skipped. A null d never matches.
                        if ((tmpHelper.m_DeactivateInputDelegate != null) && tmpHelper.m_DeactivateInputDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // imax is the count before RemoveAt, so 1 means no handler of any
                                // event is left and the connection point can be released.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Stop at the first match, because the list has shifted and imax is
                            // stale.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of Click event
        //

        //*************************************************************************
        //Method:  Click_Event.add AgentEvents_ClickEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to Click event.
        /// </summary>
        /// <param name="d">AgentEvents_ClickEventHandler delegate to add.</param>
        public void add_Click(_AgentEvents_ClickEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // Each Click handler gets a separate subscription, and its cookie is kept on its
                // own helper.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // The Click field is the one remove_Click compares. Other events' fields stay
                // unassigned on this helper.
                tmpSinkHelper.m_ClickDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: Click_Event.remove AgentEvents_ClickEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from Click event.
        /// </summary>
        /// <param name="d">AgentEvents_ClickEventHandler delegate to remove.</param>
        public void remove_Click(_AgentEvents_ClickEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A match needs the same target and method as the added delegate. Helpers
                        // made for other events are skipped by the null check.
                        if ((tmpHelper.m_ClickDelegate != null) && tmpHelper.m_ClickDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // Reached only when the removed entry was the last in the list,
                                // counting every event.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Only the first equal entry is removed. A delegate added twice needs
                            // two remove calls.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of DblClick event
        //

        //*************************************************************************
        //Method:  DblClick_Event.add AgentEvents_DblClickEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to DblClick event.
        /// </summary>
        /// <param name="d">AgentEvents_DblClickEventHandler delegate to add.</param>
        public void add_DblClick(_AgentEvents_DblClickEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // The DblClick sink is advised separately from any Click sink, even for the same
                // target object.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only this field is set, so remove_DblClick will not touch entries for other
                // events.
                tmpSinkHelper.m_DblClickDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: DblClick_Event.remove AgentEvents_DblClickEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from DblClick event.
        /// </summary>
        /// <param name="d">AgentEvents_DblClickEventHandler delegate to remove.</param>
        public void remove_DblClick(_AgentEvents_DblClickEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Skips helpers whose DblClick field was never assigned, so Equals is
                        // never called on null.
                        if ((tmpHelper.m_DblClickDelegate != null) && tmpHelper.m_DblClickDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // imax == 1 here means the list is now empty, so the connection
                                // point and list are dropped together.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Required after RemoveAt, since indexes past i have shifted down by
                            // one.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of DragStart event
        //

        //*************************************************************************
        //Method:  DragStart_Event.add AgentEvents_DragStartEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to DragStart event.
        /// </summary>
        /// <param name="d">AgentEvents_DragStartEventHandler delegate to add.</param>
        public void add_DragStart(_AgentEvents_DragStartEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // A new subscription per DragStart handler. The returned cookie is stored on the
                // next line.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // remove_DragStart finds this entry by this field alone.
                tmpSinkHelper.m_DragStartDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: DragStart_Event.remove AgentEvents_DragStartEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from DragStart event.
        /// </summary>
        /// <param name="d">AgentEvents_DragStartEventHandler delegate to remove.</param>
        public void remove_DragStart(_AgentEvents_DragStartEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Only entries created by add_DragStart carry this field, and null d finds
                        // nothing.
                        if ((tmpHelper.m_DragStartDelegate != null) && tmpHelper.m_DragStartDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // The last handler of any event is gone, so the connection point
                                // is released and the next add reinitialises.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Ends the search, because continuing would index with the stale imax.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of DragComplete event
        //

        //*************************************************************************
        //Method:  DragComplete_Event.add AgentEvents_DragCompleteEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to DragComplete event.
        /// </summary>
        /// <param name="d">AgentEvents_DragCompleteEventHandler delegate to add.</param>
        public void add_DragComplete(_AgentEvents_DragCompleteEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // Each DragComplete handler owns one advised sink and one cookie.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only this event's field is assigned on the helper.
                tmpSinkHelper.m_DragCompleteDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: DragComplete_Event.remove AgentEvents_DragCompleteEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from DragComplete event.
        /// </summary>
        /// <param name="d">AgentEvents_DragCompleteEventHandler delegate to remove.</param>
        public void remove_DragComplete(_AgentEvents_DragCompleteEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Matches by delegate equality. Helpers for other events are passed over.
                        if ((tmpHelper.m_DragCompleteDelegate != null) && tmpHelper.m_DragCompleteDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // The count before removal was one, so nothing is subscribed any
                                // more.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // One entry per call; the rest of the list is not searched.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of Show event
        //

        //*************************************************************************
        //Method:  Show_Event.add AgentEvents_ShowEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to Show event.
        /// </summary>
        /// <param name="d">AgentEvents_ShowEventHandler delegate to add.</param>
        public void add_Show(_AgentEvents_ShowEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // A separate sink per Show handler. A duplicate add creates a duplicate
                // subscription.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // The Show field marks this helper for remove_Show.
                tmpSinkHelper.m_ShowDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: Show_Event.remove AgentEvents_ShowEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from Show event.
        /// </summary>
        /// <param name="d">AgentEvents_ShowEventHandler delegate to remove.</param>
        public void remove_Show(_AgentEvents_ShowEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Only helpers created by add_Show have this field set.
                        if ((tmpHelper.m_ShowDelegate != null) && tmpHelper.m_ShowDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // Release happens only when this removal emptied the list,
                                // counting every event.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // The loop cannot go on after RemoveAt, because imax no longer matches
                            // Count.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of Hide event
        //

        //*************************************************************************
        //Method:  Hide_Event.add AgentEvents_HideEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to Hide event.
        /// </summary>
        /// <param name="d">AgentEvents_HideEventHandler delegate to add.</param>
        public void add_Hide(_AgentEvents_HideEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // One subscription per Hide handler, undone through its own cookie.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only the Hide field is set on this helper.
                tmpSinkHelper.m_HideDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: Hide_Event.remove AgentEvents_HideEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from Hide event.
        /// </summary>
        /// <param name="d">AgentEvents_HideEventHandler delegate to remove.</param>
        public void remove_Hide(_AgentEvents_HideEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Entries for other events fail the null check, and null d matches none.
                        if ((tmpHelper.m_HideDelegate != null) && tmpHelper.m_HideDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // With imax == 1 the list is empty after RemoveAt, so the
                                // connection point is released.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Stop after the first match.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of RequestStart event
        //

        //*************************************************************************
        //Method:  RequestStart_Event.add AgentEvents_RequestStartEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to RequestStart event.
        /// </summary>
        /// <param name="d">AgentEvents_RequestStartEventHandler delegate to add.</param>
        public void add_RequestStart(_AgentEvents_RequestStartEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // RequestStart handlers are each advised on their own sink.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // remove_RequestStart compares against this field only.
                tmpSinkHelper.m_RequestStartDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: RequestStart_Event.remove AgentEvents_RequestStartEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from RequestStart event.
        /// </summary>
        /// <param name="d">AgentEvents_RequestStartEventHandler delegate to remove.</param>
        public void remove_RequestStart(_AgentEvents_RequestStartEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Skips helpers that belong to other events.
                        if ((tmpHelper.m_RequestStartDelegate != null) && tmpHelper.m_RequestStartDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // No handler of any kind is left, so the shared connection point
                                // goes.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // The index is no longer valid past this point because the list has
                            // shifted.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of RequestComplete event
        //

        //*************************************************************************
        //Method:  RequestComplete_Event.add AgentEvents_RequestCompleteEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to RequestComplete event.
        /// </summary>
        /// <param name="d">AgentEvents_RequestCompleteEventHandler delegate to add.</param>
        public void add_RequestComplete(_AgentEvents_RequestCompleteEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // A new sink and cookie for every RequestComplete handler added.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // The helper carries only this event's delegate.
                tmpSinkHelper.m_RequestCompleteDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: RequestComplete_Event.remove AgentEvents_RequestCompleteEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from RequestComplete event.
        /// </summary>
        /// <param name="d">AgentEvents_RequestCompleteEventHandler delegate to remove.</param>
        public void remove_RequestComplete(_AgentEvents_RequestCompleteEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A match needs an equal delegate, and helpers from other events are
                        // skipped.
                        if ((tmpHelper.m_RequestCompleteDelegate != null) && tmpHelper.m_RequestCompleteDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // Taken only when the list held exactly one entry before this
                                // removal.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // The first match ends the call, so duplicates stay attached.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of Restart event
        //

        //*************************************************************************
        //Method:  Restart_Event.add AgentEvents_RestartEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to Restart event.
        /// </summary>
        /// <param name="d">AgentEvents_RestartEventHandler delegate to add.</param>
        public void add_Restart(_AgentEvents_RestartEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // Each Restart handler is subscribed separately and keeps its own cookie.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only the Restart field is assigned here.
                tmpSinkHelper.m_RestartDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: Restart_Event.remove AgentEvents_RestartEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from Restart event.
        /// </summary>
        /// <param name="d">AgentEvents_RestartEventHandler delegate to remove.</param>
        public void remove_Restart(_AgentEvents_RestartEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Only helpers from add_Restart can match.
                        if ((tmpHelper.m_RestartDelegate != null) && tmpHelper.m_RestartDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // The list is empty now, so the connection point is released until
                                // the next add.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Leave the loop, because the list shifted and imax is stale.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of Shutdown event
        //

        //*************************************************************************
        //Method:  Shutdown_Event.add AgentEvents_ShutdownEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to Shutdown event.
        /// </summary>
        /// <param name="d">AgentEvents_ShutdownEventHandler delegate to add.</param>
        public void add_Shutdown(_AgentEvents_ShutdownEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // A separate subscription per Shutdown handler.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // remove_Shutdown looks for this field only.
                tmpSinkHelper.m_ShutdownDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: Shutdown_Event.remove AgentEvents_ShutdownEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from Shutdown event.
        /// </summary>
        /// <param name="d">AgentEvents_ShutdownEventHandler delegate to remove.</param>
        public void remove_Shutdown(_AgentEvents_ShutdownEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers created for other events have no Shutdown delegate and are
                        // skipped.
                        if ((tmpHelper.m_ShutdownDelegate != null) && tmpHelper.m_ShutdownDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // The last entry of any event was just removed.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Only one entry is removed per call.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of Bookmark event
        //

        //*************************************************************************
        //Method:  Bookmark_Event.add AgentEvents_BookmarkEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to Bookmark event.
        /// </summary>
        /// <param name="d">AgentEvents_BookmarkEventHandler delegate to add.</param>
        public void add_Bookmark(_AgentEvents_BookmarkEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // Each Bookmark handler gets its own advised sink.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only the Bookmark field is set on this helper.
                tmpSinkHelper.m_BookmarkDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: Bookmark_Event.remove AgentEvents_BookmarkEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from Bookmark event.
        /// </summary>
        /// <param name="d">AgentEvents_BookmarkEventHandler delegate to remove.</param>
        public void remove_Bookmark(_AgentEvents_BookmarkEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Null fields from other events' helpers are skipped before Equals.
                        if ((tmpHelper.m_BookmarkDelegate != null) && tmpHelper.m_BookmarkDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // imax == 1 means the list is empty after this removal.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // The search must end after RemoveAt.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of Command event
        //

        //*************************************************************************
        //Method:  Command_Event.add AgentEvents_CommandEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to Command event.
        /// </summary>
        /// <param name="d">AgentEvents_CommandEventHandler delegate to add.</param>
        public void add_Command(_AgentEvents_CommandEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // A new sink and cookie per Command handler; adding one twice gives two
                // subscriptions.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // remove_Command finds the entry through this field.
                tmpSinkHelper.m_CommandDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: Command_Event.remove AgentEvents_CommandEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from Command event.
        /// </summary>
        /// <param name="d">AgentEvents_CommandEventHandler delegate to remove.</param>
        public void remove_Command(_AgentEvents_CommandEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Only helpers made by add_Command hold a Command delegate.
                        if ((tmpHelper.m_CommandDelegate != null) && tmpHelper.m_CommandDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // Nothing remains subscribed, so the connection point is released
                                // and both fields are reset.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Stop at the first equal delegate.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of IdleStart event
        //

        //*************************************************************************
        //Method:  IdleStart_Event.add AgentEvents_IdleStartEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to IdleStart event.
        /// </summary>
        /// <param name="d">AgentEvents_IdleStartEventHandler delegate to add.</param>
        public void add_IdleStart(_AgentEvents_IdleStartEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // Each IdleStart handler is advised on its own sink.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only this event's field is assigned.
                tmpSinkHelper.m_IdleStartDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: IdleStart_Event.remove AgentEvents_IdleStartEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from IdleStart event.
        /// </summary>
        /// <param name="d">AgentEvents_IdleStartEventHandler delegate to remove.</param>
        public void remove_IdleStart(_AgentEvents_IdleStartEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers for other events are passed over by the null check.
                        if ((tmpHelper.m_IdleStartDelegate != null) && tmpHelper.m_IdleStartDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // Reached when the removed entry was the only one left.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Indexes have shifted, so the loop ends here.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of IdleComplete event
        //

        //*************************************************************************
        //Method:  IdleComplete_Event.add AgentEvents_IdleCompleteEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to IdleComplete event.
        /// </summary>
        /// <param name="d">AgentEvents_IdleCompleteEventHandler delegate to add.</param>
        public void add_IdleComplete(_AgentEvents_IdleCompleteEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // One subscription and cookie per IdleComplete handler.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // The helper carries only the IdleComplete delegate.
                tmpSinkHelper.m_IdleCompleteDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: IdleComplete_Event.remove AgentEvents_IdleCompleteEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from IdleComplete event.
        /// </summary>
        /// <param name="d">AgentEvents_IdleCompleteEventHandler delegate to remove.</param>
        public void remove_IdleComplete(_AgentEvents_IdleCompleteEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A match needs equal target and method, and null d matches nothing.
                        if ((tmpHelper.m_IdleCompleteDelegate != null) && tmpHelper.m_IdleCompleteDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // The list became empty, so the connection point goes and the next
                                // add calls Init.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Only the first matching entry is removed.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of Move event
        //

        //*************************************************************************
        //Method:  Move_Event.add AgentEvents_MoveEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to Move event.
        /// </summary>
        /// <param name="d">AgentEvents_MoveEventHandler delegate to add.</param>
        public void add_Move(_AgentEvents_MoveEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // A separate sink per Move handler.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only the Move field is set, and remove_Move compares it.
                tmpSinkHelper.m_MoveDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: Move_Event.remove AgentEvents_MoveEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from Move event.
        /// </summary>
        /// <param name="d">AgentEvents_MoveEventHandler delegate to remove.</param>
        public void remove_Move(_AgentEvents_MoveEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Skips helpers that belong to other events.
                        if ((tmpHelper.m_MoveDelegate != null) && tmpHelper.m_MoveDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // imax was the pre-removal count, so the value 1 means none are
                                // left.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // The loop ends because imax no longer matches the list.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of Size event
        //

        //*************************************************************************
        //Method:  Size_Event.add AgentEvents_SizeEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to Size event.
        /// </summary>
        /// <param name="d">AgentEvents_SizeEventHandler delegate to add.</param>
        public void add_Size(_AgentEvents_SizeEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // Each Size handler is advised on a new sink with its own cookie.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only this field is assigned on the helper.
                tmpSinkHelper.m_SizeDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: Size_Event.remove AgentEvents_SizeEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from Size event.
        /// </summary>
        /// <param name="d">AgentEvents_SizeEventHandler delegate to remove.</param>
        public void remove_Size(_AgentEvents_SizeEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Only helpers from add_Size have a Size delegate.
                        if ((tmpHelper.m_SizeDelegate != null) && tmpHelper.m_SizeDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // The last entry across all events was removed.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // One removal per call; later duplicates stay.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of BalloonShow event
        //

        //*************************************************************************
        //Method:  BalloonShow_Event.add AgentEvents_BalloonShowEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to BalloonShow event.
        /// </summary>
        /// <param name="d">AgentEvents_BalloonShowEventHandler delegate to add.</param>
        public void add_BalloonShow(_AgentEvents_BalloonShowEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // A new subscription for every BalloonShow handler.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // remove_BalloonShow matches on this field alone.
                tmpSinkHelper.m_BalloonShowDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: BalloonShow_Event.remove AgentEvents_BalloonShowEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from BalloonShow event.
        /// </summary>
        /// <param name="d">AgentEvents_BalloonShowEventHandler delegate to remove.</param>
        public void remove_BalloonShow(_AgentEvents_BalloonShowEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers created for other events fail the null check.
                        if ((tmpHelper.m_BalloonShowDelegate != null) && tmpHelper.m_BalloonShowDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // The connection point is released only when this removal emptied
                                // the list.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Stop here, because the list shifted after RemoveAt.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of BalloonHide event
        //

        //*************************************************************************
        //Method:  BalloonHide_Event.add AgentEvents_BalloonHideEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to BalloonHide event.
        /// </summary>
        /// <param name="d">AgentEvents_BalloonHideEventHandler delegate to add.</param>
        public void add_BalloonHide(_AgentEvents_BalloonHideEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // Each BalloonHide handler gets its own sink and cookie.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only the BalloonHide field is set.
                tmpSinkHelper.m_BalloonHideDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: BalloonHide_Event.remove AgentEvents_BalloonHideEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from BalloonHide event.
        /// </summary>
        /// <param name="d">AgentEvents_BalloonHideEventHandler delegate to remove.</param>
        public void remove_BalloonHide(_AgentEvents_BalloonHideEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Entries for other events are skipped, and null d finds none.
                        if ((tmpHelper.m_BalloonHideDelegate != null) && tmpHelper.m_BalloonHideDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // With no entries left, both fields are reset to their initial
                                // null state.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Only the first matching entry is removed.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of HelpComplete event
        //

        //*************************************************************************
        //Method:  HelpComplete_Event.add AgentEvents_HelpCompleteEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to HelpComplete event.
        /// </summary>
        /// <param name="d">AgentEvents_HelpCompleteEventHandler delegate to add.</param>
        public void add_HelpComplete(_AgentEvents_HelpCompleteEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // A separate subscription per HelpComplete handler.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // The helper carries only this event's delegate.
                tmpSinkHelper.m_HelpCompleteDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: HelpComplete_Event.remove AgentEvents_HelpCompleteEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from HelpComplete event.
        /// </summary>
        /// <param name="d">AgentEvents_HelpCompleteEventHandler delegate to remove.</param>
        public void remove_HelpComplete(_AgentEvents_HelpCompleteEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Only helpers from add_HelpComplete can match.
                        if ((tmpHelper.m_HelpCompleteDelegate != null) && tmpHelper.m_HelpCompleteDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // The count before removal was one, so nothing is subscribed now.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // The loop must end, because imax is stale.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of ListenStart event
        //

        //*************************************************************************
        //Method:  ListenStart_Event.add AgentEvents_ListenStartEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to ListenStart event.
        /// </summary>
        /// <param name="d">AgentEvents_ListenStartEventHandler delegate to add.</param>
        public void add_ListenStart(_AgentEvents_ListenStartEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // Each ListenStart handler is advised on its own sink.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // remove_ListenStart compares this field only.
                tmpSinkHelper.m_ListenStartDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: ListenStart_Event.remove AgentEvents_ListenStartEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from ListenStart event.
        /// </summary>
        /// <param name="d">AgentEvents_ListenStartEventHandler delegate to remove.</param>
        public void remove_ListenStart(_AgentEvents_ListenStartEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers made for other events have no ListenStart delegate.
                        if ((tmpHelper.m_ListenStartDelegate != null) && tmpHelper.m_ListenStartDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // The list is empty after this removal, so the connection point is
                                // released.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Stop after the first match.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of ListenComplete event
        //

        //*************************************************************************
        //Method:  ListenComplete_Event.add AgentEvents_ListenCompleteEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to ListenComplete event.
        /// </summary>
        /// <param name="d">AgentEvents_ListenCompleteEventHandler delegate to add.</param>
        public void add_ListenComplete(_AgentEvents_ListenCompleteEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // A new sink and cookie for each ListenComplete handler.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only the ListenComplete field is assigned.
                tmpSinkHelper.m_ListenCompleteDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: ListenComplete_Event.remove AgentEvents_ListenCompleteEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from ListenComplete event.
        /// </summary>
        /// <param name="d">AgentEvents_ListenCompleteEventHandler delegate to remove.</param>
        public void remove_ListenComplete(_AgentEvents_ListenCompleteEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Matches by delegate equality and skips other events' helpers.
                        if ((tmpHelper.m_ListenCompleteDelegate != null) && tmpHelper.m_ListenCompleteDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // Reached only when this entry was the last of any event.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // One entry per call; the search ends here.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of DefaultCharacterChange event
        //

        //*************************************************************************
        //Method:  DefaultCharacterChange_Event.add AgentEvents_DefaultCharacterChangeEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to DefaultCharacterChange event.
        /// </summary>
        /// <param name="d">AgentEvents_DefaultCharacterChangeEventHandler delegate to add.</param>
        public void add_DefaultCharacterChange(_AgentEvents_DefaultCharacterChangeEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // Each DefaultCharacterChange handler has its own subscription.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only this event's field is set on the helper.
                tmpSinkHelper.m_DefaultCharacterChangeDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: DefaultCharacterChange_Event.remove AgentEvents_DefaultCharacterChangeEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from DefaultCharacterChange event.
        /// </summary>
        /// <param name="d">AgentEvents_DefaultCharacterChangeEventHandler delegate to remove.</param>
        public void remove_DefaultCharacterChange(_AgentEvents_DefaultCharacterChangeEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers for other events fail the null check before Equals.
                        if ((tmpHelper.m_DefaultCharacterChangeDelegate != null) && tmpHelper.m_DefaultCharacterChangeDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // imax == 1 means the list is now empty, so both fields are
                                // cleared.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Indexes after i have shifted, so the loop stops.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of AgentPropertyChange event
        //

        //*************************************************************************
        //Method:  AgentPropertyChange_Event.add AgentEvents_AgentPropertyChangeEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to AgentPropertyChange event.
        /// </summary>
        /// <param name="d">AgentEvents_AgentPropertyChangeEventHandler delegate to add.</param>
        public void add_AgentPropertyChange(_AgentEvents_AgentPropertyChangeEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // A separate sink per AgentPropertyChange handler; duplicates are advised twice.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // remove_AgentPropertyChange finds the entry by this field.
                tmpSinkHelper.m_AgentPropertyChangeDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: AgentPropertyChange_Event.remove AgentEvents_AgentPropertyChangeEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from AgentPropertyChange event.
        /// </summary>
        /// <param name="d">AgentEvents_AgentPropertyChangeEventHandler delegate to remove.</param>
        public void remove_AgentPropertyChange(_AgentEvents_AgentPropertyChangeEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Only helpers from add_AgentPropertyChange carry this delegate.
                        if ((tmpHelper.m_AgentPropertyChangeDelegate != null) && tmpHelper.m_AgentPropertyChangeDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // No handler of any event remains, so the connection point is
                                // released.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Only the first matching entry is removed.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        //
        // Explicit implementation of ActiveClientChange event
        //

        //*************************************************************************
        //Method:  ActiveClientChange_Event.add AgentEvents_ActiveClientChangeEventHandler
        //
        //Purpose:  Add an event handler.
        //
        //Parameters: d - event handler to be added
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Add an event handler to ActiveClientChange event.
        /// </summary>
        /// <param name="d">AgentEvents_ActiveClientChangeEventHandler delegate to add.</param>
        public void add_ActiveClientChange(_AgentEvents_ActiveClientChangeEventHandler d)
        {
            //locals
            int tmpCookie;
            _AgentEvents_SinkHelper tmpSinkHelper;

            //multi-thread protection
            System.Threading.Monitor.Enter(this);

            try
            {
                //check if initialization is required
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                //setup the connection and eventsink
                tmpSinkHelper = new _AgentEvents_SinkHelper();

                // Each ActiveClientChange handler is advised on a new sink with its own cookie.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only the ActiveClientChange field is assigned.
                tmpSinkHelper.m_ActiveClientChangeDelegate = d;

                //insert the helper into the event sink collection
                m_aEventSinkHelpers.Add(tmpSinkHelper);
      
            }
            finally
            {
                //release the lock
                System.Threading.Monitor.Exit(this);
            }
        }

        //*************************************************************************
        //Method: ActiveClientChange_Event.remove AgentEvents_ActiveClientChangeEventHandler
        //
        //Purpose: remove an event handler
        //
        //Parameters: d - event handler to be removed
        //
        //Return: none
        //*************************************************************************
        /// <summary>
        /// Remove an event handler from ActiveClientChange event.
        /// </summary>
        /// <param name="d">AgentEvents_ActiveClientChangeEventHandler delegate to remove.</param>
        public void remove_ActiveClientChange(_AgentEvents_ActiveClientChangeEventHandler d)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    //find the helper entry for this particular delegate
                    int imax = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < imax; i++)
                    {
                        _AgentEvents_SinkHelper tmpHelper = (_AgentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Entries from other events are skipped, and null d never matches.
                        if ((tmpHelper.m_ActiveClientChangeDelegate != null) && tmpHelper.m_ActiveClientChangeDelegate.Equals(d))
                        {
                            //remove the entry from the list
                            m_aEventSinkHelpers.RemoveAt(i);

                            //unhook the connection point if the delegate list is empty
                            m_ConnectionPoint.Unadvise(tmpHelper.m_dwCookie);

                            //clean-up happens when underlying
                            //rcw is released
                            if (imax == 1)
                            {
                                // The last entry was removed, so the next add of any event calls
                                // Init again.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // The loop ends after RemoveAt, since imax no longer matches Count.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// MethodInfo.Invoke on the virtual Object.Finalize dispatches to the most derived
        /// override. This runs the finalizer declared for this type, or Object.Finalize, which does
        /// nothing, if none is declared.
        /// </summary>
        public void Dispose() 
        {
            //run the finalizer's clean-up (C# does not allow a direct Finalize call)
            typeof(object).GetMethod("Finalize", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(this, null);
            // Suppressing finalization after the clean-up has run stops the garbage collector from
            // running it a second time on this object.
            GC.SuppressFinalize(this);
        }
    }
}
