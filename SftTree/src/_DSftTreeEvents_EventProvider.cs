/*
 * Connects .NET event handlers to a COM control's event interface through the connection-point
 * protocol. The constructor keeps the control's connection point container. The first add of any
 * event calls Init, which looks up the one connection point for the event interface and starts an
 * empty list of sink helpers. Each add creates its own helper, advises it on that point, stores
 * the handler in the helper's slot for that event and appends it. Each remove finds the first
 * helper whose slot for that event equals the handler, unadvises it by its cookie and drops it.
 * When the last helper goes, the point is released and both fields are reset, so a later add
 * starts over through Init; every add and remove holds this object's monitor.
 */
namespace SftTree {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Collections;
    
    
    internal sealed partial class _DSftTreeEvents_EventProvider : System.IDisposable {
        
        /// <summary>
        /// Called by an add method only while m_ConnectionPoint is null, that is, before the first
        /// subscription or after the last one was removed. It sets both the connection point and a
        /// new empty helper list, which the add and remove methods then share.
        /// </summary>
        private void Init() {
            // The Guid(byte[]) constructor takes exactly sixteen bytes. This array is the ID of
            // the event interface whose connection point the container is asked for.
            System.Guid iid = new System.Guid(new byte[] {
                        2,
                        144,
                        187,
                        106,
                        248,
                        72,
                        207,
                        17,
                        172,
                        66,
                        0,
                        64,
                        51,
                        46,
                        212,
                        229});
            // The ID goes by ref because the interop signature declares it so. Nothing here reads
            // iid after the call.
            // Every Advise and Unadvise below uses this stored point. It stays set until a removal
            // leaves no sinks at all.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref iid, out this.m_ConnectionPoint);
            // A fresh list replaces the null left by the last removal. If FindConnectionPoint
            // throws, this line is never reached, and the exception leaves the calling add method
            // after its finally releases the monitor.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes one handler of the VirtualItem delegate type by giving it a sink helper and a
        /// connection of its own. Adding the same handler twice makes two helpers and two cookies,
        /// so it takes two removes to drop both.
        /// </summary>
        public void add_VirtualItem(_DSftTreeEvents_VirtualItemEventHandler handler) {
            // Enter here and Exit in the finally hold this object's monitor for the whole add.
            // Init, Advise and the list append of one call therefore never interleave with another
            // add or remove on the same provider.
            System.Threading.Monitor.Enter(this);
            try {
                // Null means no live subscription of any event, either because none was ever added
                // or because the last remove released the point. Init then rebuilds the point and
                // the list together.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                // Each add makes a new helper rather than reusing one, so each subscription has
                // its own cookie and only the slot for this event is ever set on it.
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                // Advise hands the sink to the control and returns a cookie. If Advise throws, the
                // helper was never put in the list, so the list still matches the connections that
                // exist.
                // The cookie is the only key Unadvise accepts. Without it, this connection could
                // not be dropped later.
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                // Only this one slot is filled. That is what lets remove_VirtualItem pick out its
                // helpers by testing m_VirtualItemDelegate for null while passing over helpers
                // made for other events.
                sinkHelper.m_VirtualItemDelegate = handler;
                // The list keeps the helper reachable and is what every remove method scans; its
                // order is the order of adds.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Drops at most one subscription: the earliest-added helper whose VirtualItem slot equals
        /// the handler. A handler that was never added, or a null one, matches nothing, because the
        /// slot must be non-null and Equals against null is false, so the call returns with no
        /// change.
        /// </summary>
        public void remove_VirtualItem(_DSftTreeEvents_VirtualItemEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // A null list means nothing is subscribed. Count 0 skips the loop, so removing
                // before any add, or after the last remove, does nothing and never touches the
                // null connection point.
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                // The bound is the count taken before any removal. The break right after the one
                // RemoveAt ends the loop, so no shifted index is ever read with the old bound.
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    // Helpers made for other events have this slot null and are skipped. Delegate
                    // equality compares target and method, so a new delegate built over the same
                    // instance method matches the one added earlier.
                    if (((sinkHelper.m_VirtualItemDelegate != null) 
                                && sinkHelper.m_VirtualItemDelegate.Equals(handler))) {
                        // The local sinkHelper still refers to the removed helper, so its cookie
                        // stays available for the Unadvise on the next line.
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Count is the size before RemoveAt, so a count of 1 means the list is now
                        // empty. Example: with two helpers, the first remove sees count 2 and
                        // keeps the point; the second sees count 1 and releases it.
                        if ((count <= 1)) {
                            // ReleaseComObject drops this wrapper's reference to the connection
                            // point. The field is cleared on the next line so that no later call
                            // uses the released wrapper.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            // Cleared together with the point, which keeps the pair in step: the
                            // next add sees the null point, calls Init and gets a new list.
                            this.m_aEventSinkHelpers = null;
                        }
                        // Only one helper is removed per call, even when the same handler was
                        // added more than once.
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a TopChange handler with the same steps as the other adds. Example: with
        /// three helpers already listed for other events, this call reuses the stored point,
        /// advises a fourth helper and leaves the list at four, with the TopChange slot set only on
        /// the new one.
        /// </summary>
        public void add_TopChange(_DSftTreeEvents_TopChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                // The out cookie is written into the helper's own field, so the helper carries its
                // key for Unadvise until remove_TopChange drops it.
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_TopChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Scans helpers in add order and stops at the first whose m_TopChangeDelegate equals the
        /// handler. Example: list [Click, TopChange, TopChange] with count 3. Index 1 matches and
        /// is removed and unadvised, the second TopChange helper stays, and the point is kept
        /// because 3 is above 1.
        /// </summary>
        public void remove_TopChange(_DSftTreeEvents_TopChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_TopChangeDelegate != null) 
                                && sinkHelper.m_TopChangeDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Releasing here ends the connection for every event, since all events
                        // share this one point. It happens only when no helper of any event is
                        // left.
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a ToolTipVScroll handler. If Advise throws, the helper is never listed and
        /// the finally still exits the monitor, so the provider stays usable for the next add or
        /// remove.
        /// </summary>
        public void add_ToolTipVScroll(_DSftTreeEvents_ToolTipVScrollEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_ToolTipVScrollDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper carrying this ToolTipVScroll handler. Only this event's slot is
        /// tested, and a delegate of another event's type never equals one of this type, so a
        /// handler added under a different event is never matched here.
        /// </summary>
        public void remove_ToolTipVScroll(_DSftTreeEvents_ToolTipVScrollEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_ToolTipVScrollDelegate != null) 
                                && sinkHelper.m_ToolTipVScrollDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a ToolTipColumn handler on its own connection. Helpers of other events are
        /// untouched; the only shared state changed is the list, which grows by one, and the point,
        /// which Init sets only if this is the first live subscription.
        /// </summary>
        public void add_ToolTipColumn(_DSftTreeEvents_ToolTipColumnEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_ToolTipColumnDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first ToolTipColumn helper equal to the handler. Example: the list holds
        /// only that helper, so count is 1. Index 0 matches, the list empties, Unadvise runs on its
        /// cookie, and because count was 1 the point is released and both fields become null.
        /// </summary>
        public void remove_ToolTipColumn(_DSftTreeEvents_ToolTipColumnEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_ToolTipColumnDelegate != null) 
                                && sinkHelper.m_ToolTipColumnDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a ToolTipCell handler. The monitor is held across the null check, Init and
        /// Advise, so two threads adding the first handlers at once cannot both see a null point
        /// and both call Init.
        /// </summary>
        public void add_ToolTipCell(_DSftTreeEvents_ToolTipCellEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_ToolTipCellDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one ToolTipCell subscription. When the handler is not found, the loop runs up to
        /// count and ends with no Unadvise and no change to the list or the point.
        /// </summary>
        public void remove_ToolTipCell(_DSftTreeEvents_ToolTipCellEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_ToolTipCellDelegate != null) 
                                && sinkHelper.m_ToolTipCellDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a SortCompare handler. Example: on a fresh provider this is the first add, so
        /// Init sets the point and an empty list, Advise writes a cookie into the new helper, and
        /// the list ends with one entry.
        /// </summary>
        public void add_SortCompare(_DSftTreeEvents_SortCompareEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_SortCompareDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the earliest SortCompare helper whose delegate equals the handler. With two
        /// helpers for the same handler and nothing else, the first call removes index 0 with count
        /// 2 and keeps the point. The second call finds the other helper at index 0 with count 1
        /// and releases the point.
        /// </summary>
        public void remove_SortCompare(_DSftTreeEvents_SortCompareEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_SortCompareDelegate != null) 
                                && sinkHelper.m_SortCompareDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a PostEdit handler with the same lock, lazy Init and advise-then-store steps
        /// as the other adds. The cookie set by Advise is what remove_PostEdit later passes to
        /// Unadvise.
        /// </summary>
        public void add_PostEdit(_DSftTreeEvents_PostEditEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_PostEditDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Finds the PostEdit helper to drop by delegate equality rather than by a token from the
        /// add. The caller therefore passes a handler equal to the one it added.
        /// </summary>
        public void remove_PostEdit(_DSftTreeEvents_PostEditEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_PostEditDelegate != null) 
                                && sinkHelper.m_PostEditDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OLEStartDrag handler. The helper goes to the end of the list, so among
        /// several helpers for equal handlers, remove_OLEStartDrag always takes the one from the
        /// earliest add first.
        /// </summary>
        public void add_OLEStartDrag(_DSftTreeEvents_OLEStartDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_OLEStartDragDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one OLEStartDrag helper. Example: in the list [A, B, C], B holds the handler and
        /// count is 3. B is removed, C moves to index 1, the loop breaks at once, and the point
        /// stays for A and C.
        /// </summary>
        public void remove_OLEStartDrag(_DSftTreeEvents_OLEStartDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_OLEStartDragDelegate != null) 
                                && sinkHelper.m_OLEStartDragDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OLESetData handler. Nothing returned to the caller identifies the
        /// subscription, so removal relies on passing an equal delegate to remove_OLESetData.
        /// </summary>
        public void add_OLESetData(_DSftTreeEvents_OLESetDataEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_OLESetDataDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes one OLESetData handler. The count check and the point release run under the
        /// same monitor as the adds, so no add can slip in between them and have its helper
        /// orphaned by the release.
        /// </summary>
        public void remove_OLESetData(_DSftTreeEvents_OLESetDataEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_OLESetDataDelegate != null) 
                                && sinkHelper.m_OLESetDataDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OLEGiveFeedback handler on a connection of its own. Ten adds of any mix of
        /// events give ten helpers and ten Advise calls on one shared point.
        /// </summary>
        public void add_OLEGiveFeedback(_DSftTreeEvents_OLEGiveFeedbackEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_OLEGiveFeedbackDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Drops the first OLEGiveFeedback helper that matches the handler and unadvises its
        /// cookie. When that helper was the only one of any event, it also releases the shared
        /// point.
        /// </summary>
        public void remove_OLEGiveFeedback(_DSftTreeEvents_OLEGiveFeedbackEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_OLEGiveFeedbackDelegate != null) 
                                && sinkHelper.m_OLEGiveFeedbackDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OLEDragOver handler. The point is looked up once and cached, so after the
        /// first add, later adds of this or any event only call Advise and append.
        /// </summary>
        public void add_OLEDragOver(_DSftTreeEvents_OLEDragOverEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_OLEDragOverDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one OLEDragOver subscription. Example: the list holds five helpers and the third
        /// matches, so count is 5. It is removed and unadvised, four helpers remain, and the point
        /// is kept.
        /// </summary>
        public void remove_OLEDragOver(_DSftTreeEvents_OLEDragOverEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_OLEDragOverDelegate != null) 
                                && sinkHelper.m_OLEDragOverDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OLEDragDrop handler. The handler is stored on the helper only after Advise
        /// has returned a cookie, and the helper joins the list last of all.
        /// </summary>
        public void add_OLEDragDrop(_DSftTreeEvents_OLEDragDropEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_OLEDragDropDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first OLEDragDrop helper whose slot equals the handler. Helpers are matched
        /// by their OLEDragDrop slot alone, so a handler also subscribed to another event stays
        /// subscribed there.
        /// </summary>
        public void remove_OLEDragDrop(_DSftTreeEvents_OLEDragDropEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_OLEDragDropDelegate != null) 
                                && sinkHelper.m_OLEDragDropDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OLECompleteDrag handler. Each call adds a connection, so subscribing the
        /// same handler in a loop of n adds leaves n helpers that need n matching removes.
        /// </summary>
        public void add_OLECompleteDrag(_DSftTreeEvents_OLECompleteDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_OLECompleteDragDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one OLECompleteDrag helper. If m_aEventSinkHelpers is null, count is 0, so the
        /// null list is never indexed and the loop is skipped.
        /// </summary>
        public void remove_OLECompleteDrag(_DSftTreeEvents_OLECompleteDragEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_OLECompleteDragDelegate != null) 
                                && sinkHelper.m_OLECompleteDragDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OffsetChange handler. When the point was released by an earlier last
        /// remove, this add calls Init again and looks up a new point from the stored container.
        /// </summary>
        public void add_OffsetChange(_DSftTreeEvents_OffsetChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_OffsetChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the earliest OffsetChange helper equal to the handler. Example: a subscribe,
        /// unsubscribe, subscribe sequence gives Init, Advise, Unadvise, release, then Init and
        /// Advise again.
        /// </summary>
        public void remove_OffsetChange(_DSftTreeEvents_OffsetChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_OffsetChangeDelegate != null) 
                                && sinkHelper.m_OffsetChangeDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // The count here is the list size read before RemoveAt. With count 1 the
                        // removed helper was the only one, so the point has no other sink to
                        // serve.
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a MouseUp handler, appending one helper whose MouseUp slot alone is set.
        /// </summary>
        public void add_MouseUp(_DSftTreeEvents_MouseUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_MouseUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one MouseUp subscription. A handler added once but removed twice is dropped by
        /// the first call; the second finds no match and changes nothing.
        /// </summary>
        public void remove_MouseUp(_DSftTreeEvents_MouseUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_MouseUpDelegate != null) 
                                && sinkHelper.m_MouseUpDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a MouseMove handler. The finally exits the monitor on every path, including
        /// when Init or Advise throws, so a failed add does not leave the provider locked.
        /// </summary>
        public void add_MouseMove(_DSftTreeEvents_MouseMoveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_MouseMoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first MouseMove helper equal to the handler, then checks the pre-removal
        /// count to decide whether the shared point is still needed.
        /// </summary>
        public void remove_MouseMove(_DSftTreeEvents_MouseMoveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_MouseMoveDelegate != null) 
                                && sinkHelper.m_MouseMoveDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a MouseDown handler with its own sink helper and cookie.
        /// </summary>
        public void add_MouseDown(_DSftTreeEvents_MouseDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_MouseDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one MouseDown subscription. Example: list [MouseDown, MouseDown] holding two
        /// different handlers, with the second one passed in. Index 0 fails Equals, index 1 matches
        /// and is removed with count 2, so the point stays for the first.
        /// </summary>
        public void remove_MouseDown(_DSftTreeEvents_MouseDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_MouseDownDelegate != null) 
                                && sinkHelper.m_MouseDownDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a KeyUp handler. Because the lock is this object, any other code that locks
        /// the provider instance also waits on and blocks these adds and removes.
        /// </summary>
        public void add_KeyUp(_DSftTreeEvents_KeyUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_KeyUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first KeyUp helper that holds the handler and unadvises it by the cookie
        /// saved at add time.
        /// </summary>
        public void remove_KeyUp(_DSftTreeEvents_KeyUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_KeyUpDelegate != null) 
                                && sinkHelper.m_KeyUpDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a KeyPress handler. The list grows by exactly one entry per successful call
        /// and by none when Advise throws.
        /// </summary>
        public void add_KeyPress(_DSftTreeEvents_KeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_KeyPressDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one KeyPress subscription. Only the helper's cookie is passed to Unadvise, and
        /// the helper object itself stays referenced by the local until the method returns.
        /// </summary>
        public void remove_KeyPress(_DSftTreeEvents_KeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_KeyPressDelegate != null) 
                                && sinkHelper.m_KeyPressDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a KeyDown handler on the shared point, calling Init first when no
        /// subscription of any event is live.
        /// </summary>
        public void add_KeyDown(_DSftTreeEvents_KeyDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_KeyDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first KeyDown helper whose slot equals the handler. Example: count 4 with
        /// the match at index 3, the last entry. RemoveAt leaves three helpers, nothing shifts, and
        /// the point is kept.
        /// </summary>
        public void remove_KeyDown(_DSftTreeEvents_KeyDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_KeyDownDelegate != null) 
                                && sinkHelper.m_KeyDownDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an ItemDeleted handler. The helper's ItemDeleted slot is the only one set,
        /// which keeps it invisible to every other remove method.
        /// </summary>
        public void add_ItemDeleted(_DSftTreeEvents_ItemDeletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_ItemDeletedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one ItemDeleted subscription by delegate equality, releasing the shared point
        /// only when the list held just this helper.
        /// </summary>
        public void remove_ItemDeleted(_DSftTreeEvents_ItemDeletedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_ItemDeletedDelegate != null) 
                                && sinkHelper.m_ItemDeletedDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an ItemDblClick handler. An add for this event and one for ItemClick create
        /// two separate connections on the same point, each with its own cookie.
        /// </summary>
        public void add_ItemDblClick(_DSftTreeEvents_ItemDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_ItemDblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first ItemDblClick helper equal to the handler. Helpers for ItemClick or
        /// DblClick have null ItemDblClick slots and are always skipped.
        /// </summary>
        public void remove_ItemDblClick(_DSftTreeEvents_ItemDblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_ItemDblClickDelegate != null) 
                                && sinkHelper.m_ItemDblClickDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an ItemClickAgain handler in its own helper, appended after all earlier
        /// helpers.
        /// </summary>
        public void add_ItemClickAgain(_DSftTreeEvents_ItemClickAgainEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_ItemClickAgainDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one ItemClickAgain subscription and, when count was 1, also releases the point
        /// and nulls the list so the provider returns to its state before any add.
        /// </summary>
        public void remove_ItemClickAgain(_DSftTreeEvents_ItemClickAgainEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_ItemClickAgainDelegate != null) 
                                && sinkHelper.m_ItemClickAgainDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an ItemClick handler. Example: after adds for Click and ItemClick, the list
        /// is [Click helper, ItemClick helper] and both cookies come from the same point.
        /// </summary>
        public void add_ItemClick(_DSftTreeEvents_ItemClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_ItemClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first ItemClick helper that holds the handler. Following the example above,
        /// it removes index 1 with count 2, so the Click helper keeps the point alive.
        /// </summary>
        public void remove_ItemClick(_DSftTreeEvents_ItemClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_ItemClickDelegate != null) 
                                && sinkHelper.m_ItemClickDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a DragStarting handler with the same lazy Init, Advise and append steps as
        /// every other add.
        /// </summary>
        public void add_DragStarting(_DSftTreeEvents_DragStartingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_DragStartingDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one DragStarting subscription. The RemoveAt comes before Unadvise, while the
        /// local still holds the helper's cookie.
        /// </summary>
        public void remove_DragStarting(_DSftTreeEvents_DragStartingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_DragStartingDelegate != null) 
                                && sinkHelper.m_DragStartingDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a DblClick handler on a new helper. The out parameter ties the cookie to that
        /// helper before the handler is stored.
        /// </summary>
        public void add_DblClick(_DSftTreeEvents_DblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_DblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the earliest DblClick helper equal to the handler. An empty provider, whose list
        /// is null, returns at once with count 0.
        /// </summary>
        public void remove_DblClick(_DSftTreeEvents_DblClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_DblClickDelegate != null) 
                                && sinkHelper.m_DblClickDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a ColumnsReordered handler, creating the point and list through Init when
        /// this is the first live subscription.
        /// </summary>
        public void add_ColumnsReordered(_DSftTreeEvents_ColumnsReorderedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_ColumnsReorderedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one ColumnsReordered subscription. Example: list [ColumnsReordered, ColumnSize]
        /// with the first passed in and count 2. Index 0 is removed, ColumnSize shifts to index 0,
        /// and the point stays.
        /// </summary>
        public void remove_ColumnsReordered(_DSftTreeEvents_ColumnsReorderedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_ColumnsReorderedDelegate != null) 
                                && sinkHelper.m_ColumnsReorderedDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a ColumnSize handler on its own connection and appends its helper to the
        /// shared list.
        /// </summary>
        public void add_ColumnSize(_DSftTreeEvents_ColumnSizeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_ColumnSizeDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first ColumnSize helper that holds the handler. Continuing the example
        /// above, this now sees count 1, removes index 0 and releases the point.
        /// </summary>
        public void remove_ColumnSize(_DSftTreeEvents_ColumnSizeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_ColumnSizeDelegate != null) 
                                && sinkHelper.m_ColumnSizeDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a Click handler. Click and CEClick have separate slots, so adding one never
        /// makes the other's remove match.
        /// </summary>
        public void add_Click(_DSftTreeEvents_ClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_ClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one Click subscription by scanning for the first non-null, equal m_ClickDelegate
        /// and unadvising that helper's cookie.
        /// </summary>
        public void remove_Click(_DSftTreeEvents_ClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_ClickDelegate != null) 
                                && sinkHelper.m_ClickDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a CEKeyUp handler with a helper whose only filled slot is CEKeyUp.
        /// </summary>
        public void add_CEKeyUp(_DSftTreeEvents_CEKeyUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_CEKeyUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first CEKeyUp helper equal to the handler. Helpers added by add_KeyUp are
        /// not matched, because their CEKeyUp slot is null.
        /// </summary>
        public void remove_CEKeyUp(_DSftTreeEvents_CEKeyUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_CEKeyUpDelegate != null) 
                                && sinkHelper.m_CEKeyUpDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a CEKeyPress handler. Each successful call adds one connection and one list
        /// entry.
        /// </summary>
        public void add_CEKeyPress(_DSftTreeEvents_CEKeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_CEKeyPressDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one CEKeyPress subscription. A second remove with the same handler after a
        /// single add finds nothing and leaves the list and point as they are.
        /// </summary>
        public void remove_CEKeyPress(_DSftTreeEvents_CEKeyPressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_CEKeyPressDelegate != null) 
                                && sinkHelper.m_CEKeyPressDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a CEKeyDown handler, sharing the point and monitor with every other event's
        /// add.
        /// </summary>
        public void add_CEKeyDown(_DSftTreeEvents_CEKeyDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_CEKeyDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first CEKeyDown helper equal to the handler and releases the point when the
        /// pre-removal count was 1 or less.
        /// </summary>
        public void remove_CEKeyDown(_DSftTreeEvents_CEKeyDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_CEKeyDownDelegate != null) 
                                && sinkHelper.m_CEKeyDownDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a CEClick handler on its own sink helper and connection.
        /// </summary>
        public void add_CEClick(_DSftTreeEvents_CEClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_CEClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one CEClick subscription. Example: three helpers, all CEClick with the same
        /// handler. Each of three calls removes index 0, and the third, seeing count 1, releases
        /// the point.
        /// </summary>
        public void remove_CEClick(_DSftTreeEvents_CEClickEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_CEClickDelegate != null) 
                                && sinkHelper.m_CEClickDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a CEChange handler, calling Init first when the point is null.
        /// </summary>
        public void add_CEChange(_DSftTreeEvents_CEChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_CEChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the earliest CEChange helper equal to the handler, unadvising it by its own
        /// cookie and leaving all other connections open.
        /// </summary>
        public void remove_CEChange(_DSftTreeEvents_CEChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_CEChangeDelegate != null) 
                                && sinkHelper.m_CEChangeDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a CaretChange handler. The helper is advised before it is listed, so the list
        /// never holds a helper without a cookie from Advise.
        /// </summary>
        public void add_CaretChange(_DSftTreeEvents_CaretChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_CaretChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one CaretChange subscription, scanning at most count helpers and stopping at the
        /// first match.
        /// </summary>
        public void remove_CaretChange(_DSftTreeEvents_CaretChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_CaretChangeDelegate != null) 
                                && sinkHelper.m_CaretChangeDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an AutoEndDragging handler with its own helper, cookie and list entry.
        /// </summary>
        public void add_AutoEndDragging(_DSftTreeEvents_AutoEndDraggingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_AutoEndDraggingDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first AutoEndDragging helper equal to the handler. AutoDragging and
        /// AutoCancelDragging helpers are skipped, since their AutoEndDragging slot is null.
        /// </summary>
        public void remove_AutoEndDragging(_DSftTreeEvents_AutoEndDraggingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_AutoEndDraggingDelegate != null) 
                                && sinkHelper.m_AutoEndDraggingDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an AutoDragging handler on the shared point, calling Init first if no
        /// subscription is live.
        /// </summary>
        public void add_AutoDragging(_DSftTreeEvents_AutoDraggingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_AutoDraggingDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one AutoDragging subscription. Example: count 2 with the match at index 0. One
        /// helper remains and the point is kept.
        /// </summary>
        public void remove_AutoDragging(_DSftTreeEvents_AutoDraggingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_AutoDraggingDelegate != null) 
                                && sinkHelper.m_AutoDraggingDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an AutoCancelDragging handler, appending one helper with only that slot set.
        /// </summary>
        public void add_AutoCancelDragging(_DSftTreeEvents_AutoCancelDraggingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_AutoCancelDraggingDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the earliest AutoCancelDragging helper equal to the handler and releases the
        /// point when no helper of any event remains.
        /// </summary>
        public void remove_AutoCancelDragging(_DSftTreeEvents_AutoCancelDraggingEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_AutoCancelDraggingDelegate != null) 
                                && sinkHelper.m_AutoCancelDraggingDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an AfterEdit handler with the same lock, lazy Init, Advise and append steps
        /// as the other adds.
        /// </summary>
        public void add_AfterEdit(_DSftTreeEvents_AfterEditEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                SftTree._DSftTreeEvents_SinkHelper sinkHelper = new SftTree._DSftTreeEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(sinkHelper, out sinkHelper.m_dwCookie);
                sinkHelper.m_AfterEditDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one AfterEdit subscription. If the handler was never added, the scan matches
        /// nothing and no Unadvise or release happens.
        /// </summary>
        public void remove_AfterEdit(_DSftTreeEvents_AfterEditEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int count = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index;
                for (index = 0; (index < count); index = (index + 1)) {
                    SftTree._DSftTreeEvents_SinkHelper sinkHelper = ((SftTree._DSftTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                    if (((sinkHelper.m_AfterEditDelegate != null) 
                                && sinkHelper.m_AfterEditDelegate.Equals(handler))) {
                        this.m_aEventSinkHelpers.RemoveAt(index);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if ((count <= 1)) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Only stores the container; no connection point is looked up until the first add. The
        /// cast throws InvalidCastException if the object does not expose the connection point
        /// container interface, so a wrong object fails here rather than on the first add.
        /// </summary>
        public _DSftTreeEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Runs Cleanup directly, as the finalizer does, then tells the garbage collector not to run
        /// the finalizer again, so a disposed provider is cleaned up once.
        /// </summary>
        public void Dispose() {
            // Cleanup runs before SuppressFinalize, so if Cleanup throws, SuppressFinalize is
            // never reached and the finalizer stays registered.
            this.Cleanup();
            System.GC.SuppressFinalize(this);
        }
    }
}
