/*
 * Connects managed code to a COM control: DynamicTwainClass declares the control's methods,
 * properties and events as external calls, and the other types carry the control's events back
 * into .NET delegates. When a handler is added to one of the six events,
 * _IDynamicTwainEvents_EventProvider finds the control's connection point on first use, creates a
 * _IDynamicTwainEvents_SinkHelper holding just that handler, advises it and keeps it in a list
 * with its cookie. The control then calls the advised sinks' _IDynamicTwainEvents methods, and
 * each sink invokes only the delegate it was given. Removing a handler unadvises its sink.
 * Removing the last one, Dispose or finalization releases the connection point, so the next add
 * looks it up again.
 */
using System;
using System.Runtime.InteropServices;

namespace DYNAMICTWAINCTRLLib {
    /// <summary>
    /// Sink for the _IDynamicTwainEvents interface that forwards each event to its registered delegate.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _IDynamicTwainEvents_SinkHelper : _IDynamicTwainEvents
    {
        /// <summary>
        /// The provider's add_ methods each assign exactly one of these six fields on a fresh
        /// helper and leave the other five null, so a helper reacts to only one kind of event even
        /// though the control calls all of its methods.
        /// </summary>
        public _IDynamicTwainEvents_OnPostTransferEventHandler m_OnPostTransferDelegate;
        public _IDynamicTwainEvents_OnPreTransferEventHandler m_OnPreTransferDelegate;
        public _IDynamicTwainEvents_OnPreAllTransfersEventHandler m_OnPreAllTransfersDelegate;
        public _IDynamicTwainEvents_OnPostAllTransfersEventHandler m_OnPostAllTransfersDelegate;
        public _IDynamicTwainEvents_OnTransferErrorEventHandler m_OnTransferErrorDelegate;
        public _IDynamicTwainEvents_OnTransferCancelledEventHandler m_OnTransferCancelledDelegate;
        /// <summary>
        /// Cookie that IConnectionPoint.Advise returned for this helper; the provider passes it
        /// back to Unadvise when the handler is removed or when the provider is cleaned up. It
        /// stays zero only between construction and the provider's assignment.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Forwards the OnPostTransfer event to its delegate.
        /// </summary>
        public void OnPostTransfer()
        {
            // The null-conditional call reads the field once, so a helper registered for another
            // event, which holds null here, returns without doing anything.
            m_OnPostTransferDelegate?.Invoke();
        }

        /// <summary>
        /// Forwards the OnPreTransfer event to its delegate.
        /// </summary>
        public void OnPreTransfer()
        {
            // The control calls this on every advised sink, so with three handlers on three
            // different events it runs on all three helpers and only the one whose OnPreTransfer
            // delegate is set invokes anything.
            m_OnPreTransferDelegate?.Invoke();
        }

        /// <summary>
        /// Forwards the OnPreAllTransfers event to its delegate.
        /// </summary>
        public void OnPreAllTransfers()
        {
            // An exception thrown by the handler is not caught here and leaves this method, back
            // toward the COM call that raised the event.
            m_OnPreAllTransfersDelegate?.Invoke();
        }

        /// <summary>
        /// Forwards the OnPostAllTransfers event to its delegate.
        /// </summary>
        public void OnPostAllTransfers()
        {
            // The stored delegate may itself be multicast; Invoke then runs all of its targets in
            // order, and an exception in one stops the rest.
            m_OnPostAllTransfersDelegate?.Invoke();
        }

        /// <summary>
        /// Forwards the OnTransferError event to its delegate.
        /// </summary>
        public void OnTransferError()
        {
            // Same forwarding rule as the other five methods: a helper added for a different event
            // holds null here and ignores the call.
            m_OnTransferErrorDelegate?.Invoke();
        }

        /// <summary>
        /// Forwards the OnTransferCancelled event to its delegate.
        /// </summary>
        public void OnTransferCancelled()
        {
            // Only helpers created by add_OnTransferCancelled have this field set, so only their
            // handlers run when the control raises this event.
            m_OnTransferCancelledDelegate?.Invoke();
        }

        /// <summary>
        /// Internal, so helpers are created only inside this assembly, by the provider's add_
        /// methods, which set the cookie and one delegate right after construction.
        /// </summary>
        internal _IDynamicTwainEvents_SinkHelper()
        {
            // These assignments restate the field defaults: cookie zero and every delegate null
            // until the provider fills in the one it needs.
            m_dwCookie = 0;
            m_OnPostTransferDelegate = null;
            m_OnPreTransferDelegate = null;
            m_OnPreAllTransfersDelegate = null;
            m_OnPostAllTransfersDelegate = null;
            m_OnTransferErrorDelegate = null;
            m_OnTransferCancelledDelegate = null;
        }
    }

    /// <summary>
    /// Event interface of the control: one .NET event per _IDynamicTwainEvents method, served by
    /// the event provider below.
    /// </summary>
    [global::System.Runtime.InteropServices.ComEventInterface(typeof(_IDynamicTwainEvents), typeof(_IDynamicTwainEvents_EventProvider))]
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [global::System.Runtime.InteropServices.ComVisible(false)]
    public interface _IDynamicTwainEvents_Event
    {
        /// <summary>
        /// Adding a handler through this interface on a control object makes the runtime use
        /// _IDynamicTwainEvents_EventProvider, named in ComEventInterface, which advises one sink
        /// helper per handler on the control's connection point.
        /// </summary>
        event _IDynamicTwainEvents_OnPostTransferEventHandler OnPostTransfer;
        /// <summary>
        /// As with OnPostTransfer, each add creates a separate advised sink, so subscribing the
        /// same handler twice makes it run twice per event.
        /// </summary>
        event _IDynamicTwainEvents_OnPreTransferEventHandler OnPreTransfer;
        event _IDynamicTwainEvents_OnPreAllTransfersEventHandler OnPreAllTransfers;
        event _IDynamicTwainEvents_OnPostAllTransfersEventHandler OnPostAllTransfers;
        event _IDynamicTwainEvents_OnTransferErrorEventHandler OnTransferError;
        /// <summary>
        /// Handlers for these events run on whatever thread the control uses to call the sink;
        /// nothing in this file switches threads.
        /// </summary>
        event _IDynamicTwainEvents_OnTransferCancelledEventHandler OnTransferCancelled;
    }

    /// <summary>
    /// Event provider class for _IDynamicTwainEvents_Event interface.
    /// </summary>
    internal sealed class _IDynamicTwainEvents_EventProvider : _IDynamicTwainEvents_Event, IDisposable
    {
        /// <summary>
        /// The control object passed to the constructor, seen as a connection point container; Init
        /// asks it for the event connection point.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Sink helpers currently advised, in the order they were added. Init creates it, and the
        /// remove methods and Cleanup set it to null at the same point where they null
        /// m_ConnectionPoint.
        /// </summary>
        private global::System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Connection point shared by every advised helper. Null means no lookup is active, and the
        /// next add_ call runs Init first.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the event connection point and starts an empty helper list; the add_ methods
        /// call it under the lock, and only while m_ConnectionPoint is null.
        /// </summary>
        private void Init()
        {
            // Filled through FindConnectionPoint's out parameter.
            global::System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
            // Interface ID passed to FindConnectionPoint; sinks advised on the resulting point
            // must implement that interface, as _IDynamicTwainEvents_SinkHelper does. The
            // Guid(byte[]) constructor needs exactly 16 bytes.
            Guid riid = new Guid(new byte[]
            {
                170,55,151,225,144,46,3,65,167,88,
                74,145,107,99,95,118
            });
            // If the lookup throws, neither field below is assigned, m_ConnectionPoint stays null,
            // and the next add_ call tries Init again.
            m_ConnectionPointContainer.FindConnectionPoint(ref riid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            // A new list replaces any earlier one. Nothing is lost, because the list is only
            // dropped at the same moment as m_ConnectionPoint, and Init runs only when that is
            // null.
            m_aEventSinkHelpers = new global::System.Collections.ArrayList();
        }

        /// <summary>
        /// Registers handler by advising a new sink helper that carries it. Each call adds one
        /// helper and one cookie, so adding the same handler twice makes the control reach it twice
        /// per event.
        /// </summary>
        public void add_OnPostTransfer(_IDynamicTwainEvents_OnPostTransferEventHandler handler)
        {
            // Locks on this provider so that add, remove and Cleanup never interleave on the list
            // or the connection point; the finally block releases the lock even when Init or
            // Advise throws.
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // First subscription, or the first since the last helper was removed: the
                // connection point must be looked up before Advise can be called.
                if (m_ConnectionPoint == null)
                    Init();
                // One helper per handler, independent of the helpers for other handlers or other
                // events.
                _IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper = new _IDynamicTwainEvents_SinkHelper();
                int dwCookie = 0;
                // From here on the control can call the helper. If Advise throws, the helper is
                // never listed and the handler is not registered.
                m_ConnectionPoint.Advise(iDynamicTwainEvents_SinkHelper, out dwCookie);
                // Keeps the cookie on the helper so a later remove or Cleanup can unadvise exactly
                // this sink.
                iDynamicTwainEvents_SinkHelper.m_dwCookie = dwCookie;
                iDynamicTwainEvents_SinkHelper.m_OnPostTransferDelegate = handler;
                // Appended at the end; remove scans from index 0, so it finds the earliest
                // registration of a handler first.
                m_aEventSinkHelpers.Add(iDynamicTwainEvents_SinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Drops one registration of handler. It scans from the front for the first helper whose
        /// OnPostTransfer delegate equals it, unadvises that helper and stops. If nothing matches,
        /// or nothing was ever added, the state does not change.
        /// </summary>
        public void remove_OnPostTransfer(_IDynamicTwainEvents_OnPostTransferEventHandler handler)
        {
            // Same lock as the add_ methods and Cleanup, so a concurrent add cannot see a
            // half-removed helper.
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Null before the first add and after the last helper has been removed; then there
                // is nothing to search.
                if (this.m_aEventSinkHelpers != null)
                {
                    // count is the length before any removal, which is why the test below reads
                    // count <= 1 as the case where this was the only helper left.
                    int count = this.m_aEventSinkHelpers.Count;
                    int num = 0;
                    // Guards the do-while loop, which would otherwise index an empty list once
                    // before testing its condition.
                    if (0 < count)
                    {
                        do
                        {
                            // The list holds only helpers added by the add_ methods, so the cast
                            // always matches.
                            _IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper = (_IDynamicTwainEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                            // Delegate.Equals compares target and method, so a delegate created
                            // again from the same object and method matches the stored one.
                            // Helpers registered for other events hold null here and are skipped.
                            if (iDynamicTwainEvents_SinkHelper.m_OnPostTransferDelegate != null && iDynamicTwainEvents_SinkHelper.m_OnPostTransferDelegate.Equals(handler))
                            {
                                // The helper leaves the list before Unadvise. The loop ends with
                                // break right after, so the index shift caused by RemoveAt never
                                // affects the scan.
                                this.m_aEventSinkHelpers.RemoveAt(num);
                                // After this call the control stops calling this helper; the
                                // cookie is what identifies it to the connection point.
                                this.m_ConnectionPoint.Unadvise(iDynamicTwainEvents_SinkHelper.m_dwCookie);
                                // Example: with one helper, count is 1, so after removing it the
                                // connection point is released and both fields become null. With
                                // three helpers, count is 3, and the other two stay advised on the
                                // same connection point.
                                if (count <= 1)
                                {
                                    // Gives up this wrapper's reference to the connection point;
                                    // the field is cleared on the next line so nothing calls
                                    // through the released wrapper.
                                    global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    // Nulling the list together with the connection point keeps
                                    // the two in step, so the next add_ call runs Init and starts
                                    // a fresh list.
                                    this.m_aEventSinkHelpers = null;
                                }
                                // Only the first match is removed, so a handler that was added
                                // twice needs two removals.
                                break;
                            }
                            // Moves past a helper that belongs to another event or to another
                            // handler.
                            num++;
                        }
                        while (num < count);
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same steps as add_OnPostTransfer, but the handler goes into m_OnPreTransferDelegate, so
        /// its sink responds only to OnPreTransfer.
        /// </summary>
        public void add_OnPreTransfer(_IDynamicTwainEvents_OnPreTransferEventHandler handler)
        {
            // Uses the same lock object as every other add, remove and Cleanup call on this
            // provider.
            System.Threading.Monitor.Enter(this);
            try
            {
                // Whichever event is subscribed first runs Init; later subscriptions to any of the
                // six events reuse the same connection point.
                if (this.m_ConnectionPoint == null)
                    this.Init();
                _IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper = new _IDynamicTwainEvents_SinkHelper();
                int dwCookie = 0;
                // A new cookie is issued for each Advise, even when the same handler is advised
                // again.
                this.m_ConnectionPoint.Advise(iDynamicTwainEvents_SinkHelper, out dwCookie);
                iDynamicTwainEvents_SinkHelper.m_dwCookie = dwCookie;
                iDynamicTwainEvents_SinkHelper.m_OnPreTransferDelegate = handler;
                // All six events share this one list, so its length counts helpers for every event
                // together.
                this.m_aEventSinkHelpers.Add(iDynamicTwainEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mirrors remove_OnPostTransfer but matches on m_OnPreTransferDelegate, so a helper added
        /// for another event is never chosen, even if it wraps the same method.
        /// </summary>
        public void remove_OnPreTransfer(_IDynamicTwainEvents_OnPreTransferEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Nothing has been registered, or everything has already been removed.
                if (this.m_aEventSinkHelpers != null)
                {
                    // Example: helpers [A for OnPostTransfer, B for OnPreTransfer], removing B's
                    // handler: count is 2, index 0 is skipped because its OnPreTransfer delegate
                    // is null, index 1 matches and is removed and unadvised, and because count is
                    // 2 the connection point stays in place for A.
                    int count = this.m_aEventSinkHelpers.Count;
                    int num = 0;
                    if (0 < count)
                    {
                        do
                        {
                            _IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper = (_IDynamicTwainEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                            // The null test comes first, so Equals is never called on a missing
                            // delegate.
                            if (iDynamicTwainEvents_SinkHelper.m_OnPreTransferDelegate != null && iDynamicTwainEvents_SinkHelper.m_OnPreTransferDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num);
                                this.m_ConnectionPoint.Unadvise(iDynamicTwainEvents_SinkHelper.m_dwCookie);
                                // Every helper shares one connection point, so it is released only
                                // when the list held just this helper.
                                if (count <= 1)
                                {
                                    global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // Ends the scan at the first match.
                                break;
                            }
                            num++;
                        }
                        while (num < count);
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers an OnPreAllTransfers handler through its own advised sink helper; the steps
        /// are the same as for the other add_ methods.
        /// </summary>
        public void add_OnPreAllTransfers(_IDynamicTwainEvents_OnPreAllTransfersEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Looks up the connection point only when none is held, after construction or
                // after the last removal.
                if (m_ConnectionPoint == null)
                    Init();
                _IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper = new _IDynamicTwainEvents_SinkHelper();
                int dwCookie = 0;
                // Advise needs m_ConnectionPoint to be non-null, which the Init call above
                // ensures.
                m_ConnectionPoint.Advise(iDynamicTwainEvents_SinkHelper, out dwCookie);
                iDynamicTwainEvents_SinkHelper.m_dwCookie = dwCookie;
                // The other five delegate fields of this helper stay null.
                iDynamicTwainEvents_SinkHelper.m_OnPreAllTransfersDelegate = handler;
                m_aEventSinkHelpers.Add(iDynamicTwainEvents_SinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the earliest registration of handler for OnPreAllTransfers. A handler that is
        /// not registered for this event leaves everything unchanged.
        /// </summary>
        public void remove_OnPreAllTransfers(_IDynamicTwainEvents_OnPreAllTransfersEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Skips the search when the list has already been dropped.
                if (this.m_aEventSinkHelpers != null)
                {
                    // Captured before RemoveAt changes the list, so it still counts the helper
                    // being removed.
                    int count = this.m_aEventSinkHelpers.Count;
                    int num = 0;
                    if (0 < count)
                    {
                        do
                        {
                            _IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper = (_IDynamicTwainEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                            // Matches only helpers created by add_OnPreAllTransfers.
                            if (iDynamicTwainEvents_SinkHelper.m_OnPreAllTransfersDelegate != null && iDynamicTwainEvents_SinkHelper.m_OnPreAllTransfersDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num);
                                // Uses the cookie stored when the helper was advised.
                                this.m_ConnectionPoint.Unadvise(iDynamicTwainEvents_SinkHelper.m_dwCookie);
                                // Example: two registrations of the same handler; the first
                                // removal sees count 2 and keeps the connection point, and the
                                // second sees count 1 and releases it.
                                if (count <= 1)
                                {
                                    global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // Stops after one removal.
                                break;
                            }
                            num++;
                        }
                        while (num < count);
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers an OnPostAllTransfers handler; the lock, the Init-if-needed check and one
        /// Advise per call match the other add_ methods.
        /// </summary>
        public void add_OnPostAllTransfers(_IDynamicTwainEvents_OnPostAllTransfersEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // A null connection point marks that no lookup is active.
                if (m_ConnectionPoint == null)
                    Init();
                _IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper = new _IDynamicTwainEvents_SinkHelper();
                int dwCookie = 0;
                // Failure here propagates to the caller after the finally block releases the lock.
                m_ConnectionPoint.Advise(iDynamicTwainEvents_SinkHelper, out dwCookie);
                iDynamicTwainEvents_SinkHelper.m_dwCookie = dwCookie;
                // The sink helper forwards only OnPostAllTransfers to this handler.
                iDynamicTwainEvents_SinkHelper.m_OnPostAllTransfersDelegate = handler;
                m_aEventSinkHelpers.Add(iDynamicTwainEvents_SinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the earliest OnPostAllTransfers registration equal to handler, unadvising its
        /// sink.
        /// </summary>
        public void remove_OnPostAllTransfers(_IDynamicTwainEvents_OnPostAllTransfersEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // A null list means there is nothing to remove.
                if (this.m_aEventSinkHelpers != null)
                {
                    // The count before removal decides below whether the connection point is
                    // released.
                    int count = this.m_aEventSinkHelpers.Count;
                    int num = 0;
                    if (0 < count)
                    {
                        do
                        {
                            _IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper = (_IDynamicTwainEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                            // Helpers holding a different event's delegate have null here and are
                            // skipped.
                            if (iDynamicTwainEvents_SinkHelper.m_OnPostAllTransfersDelegate != null && iDynamicTwainEvents_SinkHelper.m_OnPostAllTransfersDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num);
                                this.m_ConnectionPoint.Unadvise(iDynamicTwainEvents_SinkHelper.m_dwCookie);
                                // count <= 1 means this helper was the only one left in the list.
                                if (count <= 1)
                                {
                                    // Releases the shared connection point only when no helper
                                    // remains.
                                    global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // One removal per call.
                                break;
                            }
                            num++;
                        }
                        while (num < count);
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers an OnTransferError handler with its own sink and cookie.
        /// </summary>
        public void add_OnTransferError(_IDynamicTwainEvents_OnTransferErrorEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Init runs here only if no earlier add created the connection point, or the last
                // remove released it.
                if (m_ConnectionPoint == null)
                    Init();
                _IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper = new _IDynamicTwainEvents_SinkHelper();
                int dwCookie = 0;
                // The cookie returned here is the only way to unadvise this sink later.
                m_ConnectionPoint.Advise(iDynamicTwainEvents_SinkHelper, out dwCookie);
                iDynamicTwainEvents_SinkHelper.m_dwCookie = dwCookie;
                // This helper's OnTransferError method invokes the handler; its other methods do
                // nothing.
                iDynamicTwainEvents_SinkHelper.m_OnTransferErrorDelegate = handler;
                // Appended after any earlier helpers, which keeps first-added-first-removed order
                // for equal handlers.
                m_aEventSinkHelpers.Add(iDynamicTwainEvents_SinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first OnTransferError registration equal to handler and unadvises it; with
        /// no match it does nothing.
        /// </summary>
        public void remove_OnTransferError(_IDynamicTwainEvents_OnTransferErrorEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Null after the last removal or a Cleanup.
                if (this.m_aEventSinkHelpers != null)
                {
                    // Length before removal; used by the count <= 1 test.
                    int count = this.m_aEventSinkHelpers.Count;
                    int num = 0;
                    if (0 < count)
                    {
                        do
                        {
                            _IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper = (_IDynamicTwainEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                            // Requires both a non-null delegate and equality with handler.
                            if (iDynamicTwainEvents_SinkHelper.m_OnTransferErrorDelegate != null && iDynamicTwainEvents_SinkHelper.m_OnTransferErrorDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num);
                                this.m_ConnectionPoint.Unadvise(iDynamicTwainEvents_SinkHelper.m_dwCookie);
                                // When other helpers remain, the connection point stays in use for
                                // them.
                                if (count <= 1)
                                {
                                    global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // Stops at the first match.
                                break;
                            }
                            num++;
                        }
                        while (num < count);
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers an OnTransferCancelled handler through a new sink helper, like the other add_
        /// methods.
        /// </summary>
        public void add_OnTransferCancelled(_IDynamicTwainEvents_OnTransferCancelledEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // The connection point is looked up only when the provider holds none.
                if (m_ConnectionPoint == null)
                    Init();
                _IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper = new _IDynamicTwainEvents_SinkHelper();
                int dwCookie = 0;
                // After Advise succeeds, the control may call the helper at any time, including
                // before the next lines finish.
                m_ConnectionPoint.Advise(iDynamicTwainEvents_SinkHelper, out dwCookie);
                iDynamicTwainEvents_SinkHelper.m_dwCookie = dwCookie;
                // Sets the only non-null delegate on this helper.
                iDynamicTwainEvents_SinkHelper.m_OnTransferCancelledDelegate = handler;
                m_aEventSinkHelpers.Add(iDynamicTwainEvents_SinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first OnTransferCancelled registration equal to handler; this is the last of
        /// the six remove methods, and all of them follow the same steps.
        /// </summary>
        public void remove_OnTransferCancelled(_IDynamicTwainEvents_OnTransferCancelledEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Nothing to remove when the list is null.
                if (this.m_aEventSinkHelpers != null)
                {
                    // Length before removal, for the last-helper test below.
                    int count = this.m_aEventSinkHelpers.Count;
                    int num = 0;
                    if (0 < count)
                    {
                        do
                        {
                            _IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper = (_IDynamicTwainEvents_SinkHelper)this.m_aEventSinkHelpers[num];
                            // Only helpers created by add_OnTransferCancelled can match.
                            if (iDynamicTwainEvents_SinkHelper.m_OnTransferCancelledDelegate != null && iDynamicTwainEvents_SinkHelper.m_OnTransferCancelledDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num);
                                this.m_ConnectionPoint.Unadvise(iDynamicTwainEvents_SinkHelper.m_dwCookie);
                                // Example: with helpers for OnPostTransfer and
                                // OnTransferCancelled, count is 2, so removing this one keeps the
                                // connection point for the other.
                                if (count <= 1)
                                {
                                    global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // One registration removed per call.
                                break;
                            }
                            num++;
                        }
                        while (num < count);
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Stores the control object without touching its connection points; the lookup waits until
        /// the first handler is added.
        /// </summary>
        public _IDynamicTwainEvents_EventProvider(object container)
        {
            // The cast throws InvalidCastException if the object does not implement
            // IConnectionPointContainer.
            m_ConnectionPointContainer = (global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }

        /// <summary>
        /// The explicit interface implementations route the event add and remove of
        /// _IDynamicTwainEvents_Event to the public add_ and remove_ methods, which do the locking
        /// and the connection point work.
        /// </summary>
        event _IDynamicTwainEvents_OnPostTransferEventHandler _IDynamicTwainEvents_Event.OnPostTransfer
        {
            add { add_OnPostTransfer(value); }
            remove { remove_OnPostTransfer(value); }
        }

        /// <summary>
        /// Routes OnPreTransfer subscriptions to add_OnPreTransfer and remove_OnPreTransfer.
        /// </summary>
        event _IDynamicTwainEvents_OnPreTransferEventHandler _IDynamicTwainEvents_Event.OnPreTransfer
        {
            add { add_OnPreTransfer(value); }
            remove { remove_OnPreTransfer(value); }
        }

        /// <summary>
        /// Routes OnPreAllTransfers subscriptions the same way.
        /// </summary>
        event _IDynamicTwainEvents_OnPreAllTransfersEventHandler _IDynamicTwainEvents_Event.OnPreAllTransfers
        {
            add { add_OnPreAllTransfers(value); }
            remove { remove_OnPreAllTransfers(value); }
        }

        /// <summary>
        /// Routes OnPostAllTransfers subscriptions the same way.
        /// </summary>
        event _IDynamicTwainEvents_OnPostAllTransfersEventHandler _IDynamicTwainEvents_Event.OnPostAllTransfers
        {
            add { add_OnPostAllTransfers(value); }
            remove { remove_OnPostAllTransfers(value); }
        }

        /// <summary>
        /// Routes OnTransferError subscriptions the same way.
        /// </summary>
        event _IDynamicTwainEvents_OnTransferErrorEventHandler _IDynamicTwainEvents_Event.OnTransferError
        {
            add { add_OnTransferError(value); }
            remove { remove_OnTransferError(value); }
        }

        /// <summary>
        /// Routes OnTransferCancelled subscriptions the same way.
        /// </summary>
        event _IDynamicTwainEvents_OnTransferCancelledEventHandler _IDynamicTwainEvents_Event.OnTransferCancelled
        {
            add { add_OnTransferCancelled(value); }
            remove { remove_OnTransferCancelled(value); }
        }

        /// <summary>
        /// Clean up event helpers: unadvises every sink still listed and releases the connection
        /// point. Errors from a control that has already gone are ignored.
        /// </summary>
        ~_IDynamicTwainEvents_EventProvider()
        {
            // Runs on the finalizer thread when Dispose was not called; Cleanup takes the same
            // lock as the add and remove methods.
            Cleanup();
        }

        /// <summary>
        /// Unadvises every listed helper and releases the connection point. With m_ConnectionPoint
        /// already null it does nothing, so repeated calls, such as Dispose followed by a later
        /// cleanup, have no further effect.
        /// </summary>
        private void Cleanup()
        {
            // The lock keeps an add or remove on another thread from changing the list during the
            // foreach.
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Null after the last remove or an earlier Cleanup, and then the list is null too
                // and must not be enumerated.
                if (m_ConnectionPoint != null)
                {
                    // Each helper is unadvised by the cookie it got from Advise.
                    foreach (_IDynamicTwainEvents_SinkHelper iDynamicTwainEvents_SinkHelper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(iDynamicTwainEvents_SinkHelper.m_dwCookie);
                    // Releases the connection point only after all its sinks are unadvised.
                    global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    // With both fields null, a later add_ call runs Init again and starts over.
                    m_aEventSinkHelpers = null;
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Clean up event helpers
        /// </summary>
        public void Dispose()
        {
            // Unadvises and releases now rather than waiting for the finalizer.
            Cleanup();
            // The finalizer would only repeat Cleanup, which has nothing left to do, so it is
            // suppressed.
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// The control's coclass interface: IDynamicTwain with its events. "new DynamicTwain()"
    /// creates a DynamicTwainClass.
    /// </summary>
    [global::System.Runtime.InteropServices.Guid("E12F64B2-C13F-42E3-9B0A-E9BE9DEC2C49")]
    [global::System.Runtime.InteropServices.CoClass(typeof(DynamicTwainClass))]
    [global::System.Runtime.InteropServices.ComImport]
    public interface DynamicTwain : IDynamicTwain, _IDynamicTwainEvents_Event
    {
    }

    /// <summary>
    /// DynamicTwain Class implements IDynamicTwain and DynamicTwain interfaces.
    /// You create instances of this type with the new operator.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [global::System.Runtime.InteropServices.ComSourceInterfaces("DYNAMICTWAINCTRLLib._IDynamicTwainEvents\0\0")]
    [global::System.Runtime.InteropServices.Guid("6198B9A6-1849-4A45-8C7B-A7F4D2C27C51")]
    [global::System.Runtime.InteropServices.ComImport]
    [global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class DynamicTwainClass : IDynamicTwain, DynamicTwain, _IDynamicTwainEvents_Event
    {
        /// <summary>
        /// Acquires image(s) from the preselected / default scanner.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(1)]
        public virtual extern bool AcquireImage();

        /// <summary>
        /// Read-write string at dispatch ID 2. Both accessors are external calls into the control,
        /// and the BStr marshalling converts between a managed string and a COM BSTR in each
        /// direction.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(2)]
        public virtual extern string Manufacturer
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Read-write string at dispatch ID 3, marshalled as a BSTR both ways, like Manufacturer.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(3)]
        public virtual extern string ProductFamily
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Read-write string at dispatch ID 4; the getter and setter each make one call into the
        /// control.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(4)]
        public virtual extern string ProductName
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Read-write string at dispatch ID 5, with BSTR marshalling on both accessors.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(5)]
        public virtual extern string VersionInfo
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Opens the source manager.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(6)]
        public virtual extern bool OpenSourceManager();

        /// <summary>
        /// Closes the source manager.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(7)]
        public virtual extern bool CloseSourceManager();

        /// <summary>
        /// Enables the scanner.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(8)]
        public virtual extern bool EnableSource();

        /// <summary>
        /// Disables the scanner.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(9)]
        public virtual extern bool DisableSource();

        /// <summary>
        /// Cancels all pending transfers.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(10)]
        public virtual extern bool CancelAllPendingTransfers();

        /// <summary>
        /// Lets the user choose which source to use.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(11)]
        public virtual extern bool SelectSource();

        /// <summary>
        /// SpecialName marks this as the getter of an indexed property, SourceNameItems, at
        /// dispatch ID 12. The index is a short, so it ranges from -32768 to 32767, the same type
        /// as SourceCount and SelectSourceByIndex.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [global::System.Runtime.InteropServices.DispId(12)]
        [global::System.Runtime.CompilerServices.SpecialName]
        public virtual extern string get_SourceNameItems([In] short Index);

        /// <summary>
        /// Selects the data source by its index in the list of available sources.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(13)]
        public virtual extern bool SelectSourceByIndex([In] short Index);

        /// <summary>
        /// Read-only string at dispatch ID 14; it has no setter, so assigning it does not compile.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(14)]
        public virtual extern string DefaultSourceName
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }

        /// <summary>
        /// Read-only string at dispatch ID 15, marshalled from a BSTR.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(15)]
        public virtual extern string CurrentSourceName
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }

        /// <summary>
        /// Read-only short at dispatch ID 16, the same width as the index taken by
        /// get_SourceNameItems and SelectSourceByIndex.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(16)]
        public virtual extern short SourceCount
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Opens the selected scanner.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(18)]
        public virtual extern bool OpenSource();

        /// <summary>
        /// Closes the scanner.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(19)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CloseSource();

        /// <summary>
        /// Read-only single-precision float at dispatch ID 20.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(20)]
        public virtual extern float ImageXResolution
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only float at dispatch ID 21, paired with ImageXResolution.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(21)]
        public virtual extern float ImageYResolution
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only 32-bit int at dispatch ID 22.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(22)]
        public virtual extern int ImageWidth
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only 32-bit int at dispatch ID 23, paired with ImageWidth.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(23)]
        public virtual extern int ImageLength
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only short at dispatch ID 26.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(26)]
        public virtual extern short ImageBitsPerPixel
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only and typed as enumTW_PIXEL_TYPE, unlike PixelType further down, which is a
        /// plain short. A C# enum can hold any value of its underlying type, so a value the control
        /// returns with no named member still arrives unchanged.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(28)]
        public virtual extern enumTW_PIXEL_TYPE ImagePixelType
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// The four ImageLayoutFrame edges at dispatch IDs 30 to 33 are read-only floats;
        /// SetImageLayout and CapSetFrame are the members here that take edges as input.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(30)]
        public virtual extern float ImageLayoutFrameLeft
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only float at dispatch ID 31.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(31)]
        public virtual extern float ImageLayoutFrameRight
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only float at dispatch ID 32.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(32)]
        public virtual extern float ImageLayoutFrameTop
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only float at dispatch ID 33.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(33)]
        public virtual extern float ImageLayoutFrameBottom
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only 32-bit int at dispatch ID 34.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(34)]
        public virtual extern int ImageLayoutDocumentNumber
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only 32-bit int at dispatch ID 35.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(35)]
        public virtual extern int ImageLayoutPageNumber
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only 32-bit int at dispatch ID 36.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(36)]
        public virtual extern int ImageLayoutFrameNumber
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Queries whether the source supports the given message for a capability.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(37)]
        public virtual extern bool CapIfSupported([In] enumTW_MESSAGETYPE MessageType);

        /// <summary>
        /// Read-write enumTW_CAP at dispatch ID 38; the value crosses as the enum's underlying
        /// integer.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(38)]
        public virtual extern enumTW_CAP Capability
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Retrieves the current value of a capability from the source.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(39)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CapGetCurrent();

        /// <summary>
        /// Retrieves the default value of a capability from the source.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(40)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CapGetDefault();

        /// <summary>
        /// Retrieves the value of a capability from the source.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(41)]
        public virtual extern bool CapGet();

        /// <summary>
        /// Sets the value of a capability in the source.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(42)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CapSet();

        /// <summary>
        /// Resets the value of a capability in the source.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(43)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CapReset();

        /// <summary>
        /// Read-write enumTW_CAPTYPE at dispatch ID 44.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(44)]
        public virtual extern enumTW_CAPTYPE CapType
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write double at dispatch ID 45; the Cap value properties from here through CapValue
        /// are doubles, except the indexes and CapNumItems, which are ints.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(45)]
        public virtual extern double CapMinValue
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write double at dispatch ID 46.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(46)]
        public virtual extern double CapMaxValue
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write double at dispatch ID 47.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(47)]
        public virtual extern double CapStepSize
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-only double at dispatch ID 48; it has a getter and no setter, unlike its
        /// neighbours.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(48)]
        public virtual extern double CapDefaultValue
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-write double at dispatch ID 49.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(49)]
        public virtual extern double CapCurrentValue
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write 32-bit int at dispatch ID 50.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(50)]
        public virtual extern int CapCurrentIndex
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-only 32-bit int at dispatch ID 51.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(51)]
        public virtual extern int CapDefaultIndex
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Gets the capability item at the given index.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(52)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialName]
        public virtual extern double get_CapItems([In] int Index);

        /// <summary>
        /// Sets the capability item at the given index.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(52)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialName]
        public virtual extern void set_CapItems([In] int Index, [In] double pVal);

        /// <summary>
        /// Gets the capability item at the given index as a string.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [global::System.Runtime.InteropServices.DispId(53)]
        [global::System.Runtime.CompilerServices.SpecialName]
        public virtual extern string get_CapItemsString([In] int Index);

        /// <summary>
        /// Sets the capability item at the given index as a string.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(53)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialName]
        public virtual extern void set_CapItemsString([In] int Index, [In] [MarshalAs(UnmanagedType.BStr)] string pVal);

        /// <summary>
        /// Read-write 32-bit int at dispatch ID 54, the same type as the index taken by
        /// get_CapItems and set_CapItems.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(54)]
        public virtual extern int CapNumItems
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write double at dispatch ID 55; CapValueString below is its string counterpart at
        /// the next dispatch ID.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(55)]
        public virtual extern double CapValue
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write string at dispatch ID 56, with BSTR marshalling on both accessors.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(56)]
        public virtual extern string CapValueString
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Gets the left edge of the specified frame.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(57)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern float CapGetFrameLeft([In] short Index);

        /// <summary>
        /// Gets the right edge of the specified frame.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(58)]
        public virtual extern float CapGetFrameRight([In] short Index);

        /// <summary>
        /// Gets the top edge of the specified frame.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(59)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern float CapGetFrameTop([In] short Index);

        /// <summary>
        /// Gets the bottom edge of the specified frame.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(60)]
        public virtual extern float CapGetFrameBottom([In] short Index);

        /// <summary>
        /// Sets the edges of the specified frame.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(61)]
        public virtual extern bool CapSetFrame([In] short Index, [In] float Left, [In] float Top, [In] float Right, [In] float Bottom);

        /// <summary>
        /// Read-only enumERROR_CODE at dispatch ID 62.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(62)]
        public virtual extern enumERROR_CODE ErrorCode
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only string at dispatch ID 63, marshalled from a BSTR.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(63)]
        public virtual extern string ErrorString
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }

        /// <summary>
        /// Read-write enumTW_TRANSFERMODE at dispatch ID 68.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(68)]
        public virtual extern enumTW_TRANSFERMODE TransferMode
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-only short at dispatch ID 70.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(70)]
        public virtual extern short PendingXfers
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-write short at dispatch ID 83.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(83)]
        public virtual extern short JPEGQuality
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Sets the file name and format used for file transfers.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(86)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool SetFileXferInfo([In] [MarshalAs(UnmanagedType.BStr)] string FileName, [In] enumTW_FILEFORMAT FileFormat);

        /// <summary>
        /// Get the friendly description name for the caps and value.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.CompilerServices.SpecialName]
        [return: MarshalAs(UnmanagedType.BStr)]
        [global::System.Runtime.InteropServices.DispId(92)]
        public virtual extern string get_CapDescription(short CapName, short CapValue);

        /// <summary>
        /// Read-write bool at dispatch ID 95; the If-prefixed properties in this class are all
        /// bools.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(95)]
        public virtual extern bool IfDisableSourceAfterAcquire
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write bool at dispatch ID 96.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(96)]
        public virtual extern bool IfDuplexEnabled
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write bool at dispatch ID 97.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(97)]
        public virtual extern bool IfFeederEnabled
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-only bool at dispatch ID 98.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(98)]
        public virtual extern bool IfFeederLoaded
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-write float at dispatch ID 100.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(100)]
        public virtual extern float Brightness
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write float at dispatch ID 103.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(103)]
        public virtual extern float Contrast
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-only 32-bit int at dispatch ID 105.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(105)]
        public virtual extern int DataSourceStatus
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only 32-bit int at dispatch ID 106; IfDuplexEnabled, above, is the separate
        /// read-write bool.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(106)]
        public virtual extern int Duplex
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only bool at dispatch ID 107.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(107)]
        public virtual extern bool IfPaperDetectable
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-write short at dispatch ID 108; ImageBitsPerPixel, above, is a separate read-only
        /// short.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(108)]
        public virtual extern short BitDepth
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write short at dispatch ID 109, not the enum type used by ImagePixelType, so
        /// callers pass raw numbers here.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(109)]
        public virtual extern short PixelType
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write short at dispatch ID 110.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(110)]
        public virtual extern short Unit
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write short at dispatch ID 111.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(111)]
        public virtual extern short PixelFlavor
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write bool at dispatch ID 112.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(112)]
        public virtual extern bool IfAutoScan
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-only bool at dispatch ID 113.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(113)]
        public virtual extern bool IfDeviceOnline
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Read-only bool at dispatch ID 114.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(114)]
        public virtual extern bool IfUIControllable
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Rewinds the current page.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(115)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool RewindPage();

        /// <summary>
        /// Feeds the next page.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(116)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool FeedPage();

        /// <summary>
        /// Read-write short at dispatch ID 117.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(117)]
        public virtual extern short PageSize
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write float at dispatch ID 118; the read-only ImageXResolution and ImageYResolution
        /// are separate members.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(118)]
        public virtual extern float Resolution
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write bool at dispatch ID 119.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(119)]
        public virtual extern bool IfShowIndicator
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write bool at dispatch ID 121.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(121)]
        public virtual extern bool IfShowUI
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write bool at dispatch ID 122.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(122)]
        public virtual extern bool IfModalUI
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write bool at dispatch ID 124.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(124)]
        public virtual extern bool IfTiffMultiPage
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write bool at dispatch ID 125.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(125)]
        public virtual extern bool IfAutoBright
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write bool at dispatch ID 126.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(126)]
        public virtual extern bool IfAutoFeed
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write bool at dispatch ID 127.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(127)]
        public virtual extern bool IfThrowException
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Read-write short at dispatch ID 128, the same width as PendingXfers.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(128)]
        public virtual extern short XferCount
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Saves to a PNG file.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(130)]
        public virtual extern bool SaveAsPNG([In] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// Saves to a BMP file.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(131)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool SaveAsBMP([In] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// Saves to a JPEG file.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(132)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool SaveAsJPEG([In] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// Saves to a TIFF file.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(133)]
        public virtual extern bool SaveAsTIFF([In] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// Copies to the clipboard.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(140)]
        public virtual extern bool CopyToClipboard();

        /// <summary>
        /// Cuts to the clipboard.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(141)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CutToClipboard();

        /// <summary>
        /// Read-only 32-bit int at dispatch ID 142.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(142)]
        public virtual extern int hDIB
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Typed as object and marshalled as an interface pointer. ComAliasName records the type as
        /// stdole.IPictureDisp, so callers cast the returned wrapper to that interface to use it.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(143)]
        [global::System.Runtime.InteropServices.ComAliasName("stdole.IPictureDisp")]
        public virtual extern object Picture
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Read-write enumTIFFCompressionType at dispatch ID 144.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(144)]
        public virtual extern enumTIFFCompressionType TIFFCompressionType
        {
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            set;
        }

        /// <summary>
        /// Gets the image layout on the selected source.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(145)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetImageLayout(out float pLeft, out float pTop, out float pRight, out float pBottom);

        /// <summary>
        /// Sets the image layout on the selected source.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(146)]
        public virtual extern bool SetImageLayout([In] float Left, [In] float Top, [In] float Right, [In] float Bottom);

        /// <summary>
        /// Resets the image layout on the selected source.
        /// </summary>
        [global::System.Runtime.InteropServices.DispId(147)]
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool ResetImageLayout();

        /// <summary>
        /// Gets the default image layout on the selected source.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispId(148)]
        public virtual extern bool GetDefaultImageLayout(out float pLeft, out float pTop, out float pRight, out float pBottom);

        /// <summary>
        /// The runtime carries out adding a handler here on a control instance through
        /// _IDynamicTwainEvents_EventProvider, named by the ComEventInterface attribute on
        /// _IDynamicTwainEvents_Event, so each handler gets its own advised sink helper.
        /// </summary>
        public virtual extern event _IDynamicTwainEvents_OnPostTransferEventHandler OnPostTransfer;

        /// <summary>
        /// Adding and removing go through add_OnPreTransfer and remove_OnPreTransfer, which lock
        /// the provider and advise or unadvise one sink per call.
        /// </summary>
        public virtual extern event _IDynamicTwainEvents_OnPreTransferEventHandler OnPreTransfer;

        /// <summary>
        /// Each subscription is a separate sink, so adding a handler twice means it runs twice per
        /// event until it has been removed twice.
        /// </summary>
        public virtual extern event _IDynamicTwainEvents_OnPreAllTransfersEventHandler OnPreAllTransfers;

        /// <summary>
        /// Removing a handler that was never added, or was already removed, does nothing.
        /// </summary>
        public virtual extern event _IDynamicTwainEvents_OnPostAllTransfersEventHandler OnPostAllTransfers;

        /// <summary>
        /// Removal matches with Delegate.Equals and drops only the first matching sink for this
        /// event.
        /// </summary>
        public virtual extern event _IDynamicTwainEvents_OnTransferErrorEventHandler OnTransferError;

        /// <summary>
        /// Removing the last remaining handler across all six events releases the control's
        /// connection point, and the next subscription looks it up again.
        /// </summary>
        public virtual extern event _IDynamicTwainEvents_OnTransferCancelledEventHandler OnTransferCancelled;
    }
}
