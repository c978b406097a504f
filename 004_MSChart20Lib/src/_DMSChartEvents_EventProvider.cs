/*
 * Connects .NET delegates to a COM object's event source through the standard connection-point
 * mechanism. The constructor only stores the object as an IConnectionPointContainer. The first
 * add_* call runs Init, which looks up one connection point and creates the list of sink helpers.
 * Every add_* call makes its own sink helper, registers it with Advise, stores the returned cookie
 * in it, fills the one delegate field for that event and appends it to the list. Every remove_*
 * call finds the first helper whose field for that event equals the handler, unregisters it, and
 * tears down the connection point and list once the last helper goes; all of this runs under
 * lock(this).
 */
namespace MSChart20Lib
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    internal sealed partial class _DMSChartEvents_EventProvider : _DMSChartEvents_Event, IDisposable
    {
        /// <summary>
        /// Set only by the constructor; Init asks it for the connection point each time a
        /// subscription starts from the empty state.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds every live sink helper for every event type in one list, so its Count mixes event
        /// types. It is null before the first add and again after the last helper is removed; it
        /// becomes non-null and null together with m_ConnectionPoint.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means "not connected": each add_* method tests it to decide whether Init must run,
        /// and each remove_* method nulls it after releasing the last subscription.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Lazily finds the connection point and starts an empty helper list; it is called only
        /// from add_* methods, inside their lock, when m_ConnectionPoint is null. Replacing
        /// m_aEventSinkHelpers here discards nothing, because in this class the list is null
        /// whenever the connection point is null.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pFoundCP = null;
            // This byte array is the interface identifier of the outgoing event interface
            // requested from the container; the Guid(byte[]) constructor takes exactly 16 bytes.
            Guid guid = new Guid(new byte[] { 
                11, 0x37, 0x2b, 0x3a, 10, 0xba, 0xd1, 0x11, 0xb1, 0x37, 0, 0, 0xf8, 0x75, 0x3f, 0x5d
             });
            // FindConnectionPoint takes the identifier by ref because the COM signature passes a
            // pointer to it. The ComTypes declaration has no PreserveSig, so a failing HRESULT
            // surfaces as an exception, leaving m_ConnectionPoint null and the list untouched, and
            // the next add_* call tries Init again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out pFoundCP);
            this.m_ConnectionPoint = pFoundCP;
            // A fresh, empty list; each add_* call appends its helper right after Advise succeeds.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Subscribes a ChartActivated handler by creating one dedicated sink helper and
        /// registering it with the COM source. Each call, even with a handler already added, makes
        /// a new helper and a new Advise registration, so the same handler added twice has two
        /// entries and needs two remove_ChartActivated calls.
        /// </summary>
        public void add_ChartActivated(_DMSChartEvents_ChartActivatedEventHandler handler)
        {
            // The lock covers the null test, Init, Advise and the list append, so two threads
            // adding at once cannot both run Init, and no remove_* call sees a list mid-change.
            lock (this)
            {
                // After a full teardown in a remove_* method this is null again, so the next add
                // reconnects through Init.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // One helper per subscription; only the delegate field for this event is filled,
                // and the others stay null, which is what lets the remove_* methods tell helpers
                // of different events apart.
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                // Advise hands the helper to the COM source as an event sink and returns a cookie
                // that names this registration; Unadvise later needs exactly that cookie. If
                // Advise throws, the helper is never added to the list.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                // The cookie is kept on the helper because the remove_* methods only have the
                // helper to work from when calling Unadvise.
                helper.m_dwCookie = pdwCookie;
                helper.m_ChartActivatedDelegate = handler;
                // Appending after a successful Advise keeps the invariant that every listed helper
                // has a live registration and a valid cookie.
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a ChartSelected handler with its own helper and cookie. Example: after one
        /// ChartActivated subscription the list has one helper; this call skips Init since
        /// m_ConnectionPoint is set, advises a second helper and the list Count becomes 2.
        /// </summary>
        public void add_ChartSelected(_DMSChartEvents_ChartSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_ChartSelectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a ChartUpdated handler. Only the first add after construction or after a full
        /// teardown runs Init; on the third add in a row the connection point found by the first is
        /// reused and only Advise and the append run.
        /// </summary>
        public void add_ChartUpdated(_DMSChartEvents_ChartUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_ChartUpdatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a Click handler. Helpers for Click share the list with every other event
        /// type, so with one KeyDown and one Click subscribed the list holds 2 entries and Unadvise
        /// is later called per cookie, independent of event type.
        /// </summary>
        public void add_Click(_DMSChartEvents_ClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_ClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a DataUpdated handler. Should Advise throw, the exception leaves this method
        /// inside the lock; m_ConnectionPoint and the list keep whatever Init set, and nothing is
        /// appended for this call.
        /// </summary>
        public void add_DataUpdated(_DMSChartEvents_DataUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_DataUpdatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a DblClick handler. Cookie and delegate are written onto the helper before it
        /// is appended, and all of it happens under the lock, so a remove_* call never sees a
        /// listed helper without both.
        /// </summary>
        public void add_DblClick(_DMSChartEvents_DblClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_DblClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a DonePainting handler. If every earlier subscription was removed, the fields
        /// are null, so this call runs Init again and starts a new list holding just this helper.
        /// </summary>
        public void add_DonePainting(_DMSChartEvents_DonePaintingEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_DonePaintingDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a FootnoteActivated handler through a separate Advise registration; the
        /// returned cookie is the only key used to undo it in remove_FootnoteActivated.
        /// </summary>
        public void add_FootnoteActivated(_DMSChartEvents_FootnoteActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_FootnoteActivatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a FootnoteSelected handler. Adding the same delegate instance three times
        /// yields three helpers with three cookies, and each remove_FootnoteSelected call removes
        /// just one of them.
        /// </summary>
        public void add_FootnoteSelected(_DMSChartEvents_FootnoteSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_FootnoteSelectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a FootnoteUpdated handler; the helper's FootnoteUpdated field is the only one
        /// set, so remove methods for other events pass over it even if they are given the same
        /// handler object.
        /// </summary>
        public void add_FootnoteUpdated(_DMSChartEvents_FootnoteUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_FootnoteUpdatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a KeyDown handler. The handler is stored on a new helper, not combined into a
        /// multicast delegate, so each subscription stays individually removable by its cookie.
        /// </summary>
        public void add_KeyDown(_DMSChartEvents_KeyDownEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_KeyDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a KeyPress handler. Example: with a list of 4 helpers, this call advises a
        /// fifth and appends it at index 4; remove scans from index 0, so earlier subscriptions are
        /// matched first.
        /// </summary>
        public void add_KeyPress(_DMSChartEvents_KeyPressEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_KeyPressDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a KeyUp handler; runs Init first only if no connection point is held, then
        /// advises and stores one helper.
        /// </summary>
        public void add_KeyUp(_DMSChartEvents_KeyUpEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_KeyUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a LegendActivated handler. All add_* methods lock on the same instance, so
        /// this call waits while any other add or remove on this provider is running.
        /// </summary>
        public void add_LegendActivated(_DMSChartEvents_LegendActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_LegendActivatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a LegendSelected handler; the connection point used for Advise is the one
        /// Init found for the single event interface, shared by every event this class exposes.
        /// </summary>
        public void add_LegendSelected(_DMSChartEvents_LegendSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_LegendSelectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a LegendUpdated handler with a fresh helper and cookie; the list grows by one
        /// entry per successful call.
        /// </summary>
        public void add_LegendUpdated(_DMSChartEvents_LegendUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_LegendUpdatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a MouseDown handler. Example: first call on a new provider: m_ConnectionPoint
        /// is null, Init finds the connection point and makes an empty list, Advise returns a
        /// cookie, and the list Count becomes 1.
        /// </summary>
        public void add_MouseDown(_DMSChartEvents_MouseDownEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_MouseDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a MouseMove handler; duplicates are not checked, so subscribing the same
        /// handler on every call stacks registrations.
        /// </summary>
        public void add_MouseMove(_DMSChartEvents_MouseMoveEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_MouseMoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a MouseUp handler; its helper keeps the cookie that remove_MouseUp passes to
        /// Unadvise.
        /// </summary>
        public void add_MouseUp(_DMSChartEvents_MouseUpEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_MouseUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an OLECompleteDrag handler through the same lazy-connect, advise,
        /// store-cookie, append sequence as every add_* method here.
        /// </summary>
        public void add_OLECompleteDrag(_DMSChartEvents_OLECompleteDragEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OLECompleteDragDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an OLEDragDrop handler. The helper appended here also counts toward the list
        /// size that decides, in any remove_* method, whether the connection point is released.
        /// </summary>
        public void add_OLEDragDrop(_DMSChartEvents_OLEDragDropEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OLEDragDropDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an OLEDragOver handler; reuses the existing connection point unless a prior
        /// teardown nulled it, in which case Init runs first.
        /// </summary>
        public void add_OLEDragOver(_DMSChartEvents_OLEDragOverEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OLEDragOverDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an OLEGiveFeedback handler with its own registration, so removing it later
        /// leaves subscriptions for other events connected.
        /// </summary>
        public void add_OLEGiveFeedback(_DMSChartEvents_OLEGiveFeedbackEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OLEGiveFeedbackDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an OLESetData handler. Example: list holds helpers for Click and MouseUp
        /// (Count 2); this call appends a third, and the connection point now outlives the removal
        /// of any two of them.
        /// </summary>
        public void add_OLESetData(_DMSChartEvents_OLESetDataEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OLESetDataDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an OLEStartDrag handler; advises a new helper, records its cookie and
        /// handler, then appends it.
        /// </summary>
        public void add_OLEStartDrag(_DMSChartEvents_OLEStartDragEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OLEStartDragDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a PlotActivated handler. Because the null test and Init both run inside the
        /// lock, concurrent first subscriptions share one connection point rather than each finding
        /// their own.
        /// </summary>
        public void add_PlotActivated(_DMSChartEvents_PlotActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_PlotActivatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a PlotSelected handler; one call equals one Advise, so the COM source holds
        /// as many sinks as there are listed helpers.
        /// </summary>
        public void add_PlotSelected(_DMSChartEvents_PlotSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_PlotSelectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a PlotUpdated handler; only the PlotUpdated field of the new helper is set
        /// before it joins the shared list.
        /// </summary>
        public void add_PlotUpdated(_DMSChartEvents_PlotUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_PlotUpdatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a PointActivated handler. Adding it twice and removing it once leaves one
        /// registration live, because remove stops after the first match.
        /// </summary>
        public void add_PointActivated(_DMSChartEvents_PointActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_PointActivatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a PointLabelActivated handler using a dedicated helper whose cookie ties it
        /// to this one Advise call.
        /// </summary>
        public void add_PointLabelActivated(_DMSChartEvents_PointLabelActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_PointLabelActivatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a PointLabelSelected handler; if the provider was torn down by an earlier
        /// removal, this call reconnects through Init before advising.
        /// </summary>
        public void add_PointLabelSelected(_DMSChartEvents_PointLabelSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_PointLabelSelectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a PointLabelUpdated handler and appends its helper after Advise returns the
        /// cookie.
        /// </summary>
        public void add_PointLabelUpdated(_DMSChartEvents_PointLabelUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_PointLabelUpdatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a PointSelected handler. Example: list Count 0 is never seen here, since an
        /// emptied list is set to null and Init replaces it with a new empty one.
        /// </summary>
        public void add_PointSelected(_DMSChartEvents_PointSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_PointSelectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a PointUpdated handler; the helper is kept in the list so that it stays
        /// reachable until remove_PointUpdated finds it.
        /// </summary>
        public void add_PointUpdated(_DMSChartEvents_PointUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_PointUpdatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a SeriesActivated handler with one new helper and one new Advise
        /// registration.
        /// </summary>
        public void add_SeriesActivated(_DMSChartEvents_SeriesActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_SeriesActivatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a SeriesSelected handler; the cookie written onto the helper is later the
        /// only argument to Unadvise.
        /// </summary>
        public void add_SeriesSelected(_DMSChartEvents_SeriesSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_SeriesSelectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a SeriesUpdated handler. Lock, lazy Init, Advise, cookie, delegate and append
        /// run in that order; moving the append before Advise would list a helper that has no valid
        /// cookie if Advise throws.
        /// </summary>
        public void add_SeriesUpdated(_DMSChartEvents_SeriesUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_SeriesUpdatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a TitleActivated handler and grows the shared helper list by one.
        /// </summary>
        public void add_TitleActivated(_DMSChartEvents_TitleActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_TitleActivatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a TitleSelected handler; each call is independent, so two different handlers
        /// give two helpers, each removable on its own.
        /// </summary>
        public void add_TitleSelected(_DMSChartEvents_TitleSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_TitleSelectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes a TitleUpdated handler through its own helper, reusing the connection point
        /// found by whichever add call first ran Init.
        /// </summary>
        public void add_TitleUpdated(_DMSChartEvents_TitleUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_TitleUpdatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an AxisActivated handler. Example: three AxisActivated subscriptions then two
        /// removals leave one helper listed, so the connection point stays held.
        /// </summary>
        public void add_AxisActivated(_DMSChartEvents_AxisActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AxisActivatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an AxisLabelActivated handler; only this helper's AxisLabelActivated field is
        /// set, so remove_AxisLabelActivated is the only method that can match it.
        /// </summary>
        public void add_AxisLabelActivated(_DMSChartEvents_AxisLabelActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AxisLabelActivatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an AxisLabelSelected handler with a new Advise registration whose cookie is
        /// stored on the helper.
        /// </summary>
        public void add_AxisLabelSelected(_DMSChartEvents_AxisLabelSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AxisLabelSelectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an AxisLabelUpdated handler; runs Init only if this provider currently holds
        /// no connection point.
        /// </summary>
        public void add_AxisLabelUpdated(_DMSChartEvents_AxisLabelUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AxisLabelUpdatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an AxisSelected handler, appending one helper whose cookie later undoes
        /// exactly this registration.
        /// </summary>
        public void add_AxisSelected(_DMSChartEvents_AxisSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AxisSelectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an AxisTitleActivated handler under the instance lock shared by all subscribe
        /// and unsubscribe methods.
        /// </summary>
        public void add_AxisTitleActivated(_DMSChartEvents_AxisTitleActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AxisTitleActivatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an AxisTitleSelected handler; repeated calls with the same handler each
        /// register a separate sink.
        /// </summary>
        public void add_AxisTitleSelected(_DMSChartEvents_AxisTitleSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AxisTitleSelectedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an AxisTitleUpdated handler through a dedicated helper added to the shared
        /// list.
        /// </summary>
        public void add_AxisTitleUpdated(_DMSChartEvents_AxisTitleUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AxisTitleUpdatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Subscribes an AxisUpdated handler; like every add_* method here it can reconnect after a
        /// full teardown because Init runs whenever m_ConnectionPoint is null.
        /// </summary>
        public void add_AxisUpdated(_DMSChartEvents_AxisUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DMSChartEvents_SinkHelper helper = new _DMSChartEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_AxisUpdatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Unsubscribes a ChartActivated handler by scanning the shared helper list for the first
        /// helper whose ChartActivated field equals it, then removing and unadvising that helper. A
        /// handler that was never added, or a null handler, matches nothing and the call changes
        /// nothing.
        /// </summary>
        public void remove_ChartActivated(_DMSChartEvents_ChartActivatedEventHandler handler)
        {
            // Same lock as the add_* methods, so the list cannot grow or be replaced while it is
            // being scanned.
            lock (this)
            {
                // Null before any add and after the last removal; then there is nothing to
                // unsubscribe and the method returns without touching the connection point.
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    // Count is read before any removal; it equals the number of helpers of all
                    // event types, and it decides below whether this removal empties the list.
                    int count = this.m_aEventSinkHelpers.Count;
                    // The loop ends right after a removal, so indexes never shift under it while
                    // it is still iterating.
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        // The null test skips helpers made for other events, whose field for this
                        // event was never set. Delegate.Equals compares target and method, so a
                        // new delegate built from the same method on the same object still matches
                        // the stored one.
                        if ((helper.m_ChartActivatedDelegate != null) && helper.m_ChartActivatedDelegate.Equals(handler))
                        {
                            // The helper leaves the list before Unadvise runs; if Unadvise throws,
                            // the entry is already gone and the teardown below is skipped.
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            // Unadvise with the cookie from Advise tells the COM source to stop
                            // calling this particular sink; other helpers keep their
                            // registrations.
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Because count was taken before RemoveAt, a value of 1 means the
                            // helper just removed was the last one. Example: one Click and one
                            // ChartActivated helper give count 2, so removing ChartActivated keeps
                            // the connection point for Click.
                            if (count <= 1)
                            {
                                // ReleaseComObject drops the runtime callable wrapper's reference
                                // to the connection point once nothing is subscribed; the field is
                                // nulled next so no later call uses the released wrapper.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Stops after the first match, so with the same handler added twice,
                            // one call removes one subscription and leaves the other live.
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes the first ChartSelected helper whose handler equals the argument. Example:
        /// list [ChartSelected A, Click B, ChartSelected A], count 3; index 0 matches, it is
        /// removed and unadvised, count 3 exceeds 1 so the connection point stays, and two helpers
        /// remain.
        /// </summary>
        public void remove_ChartSelected(_DMSChartEvents_ChartSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_ChartSelectedDelegate != null) && helper.m_ChartSelectedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a ChartUpdated handler; if m_aEventSinkHelpers is null because nothing is
        /// subscribed, the method does nothing at all.
        /// </summary>
        public void remove_ChartUpdated(_DMSChartEvents_ChartUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_ChartUpdatedDelegate != null) && helper.m_ChartUpdatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a Click handler. Example: a single Click helper is listed, so count is 1;
        /// after RemoveAt and Unadvise the connection point is released and both fields are nulled,
        /// and the next add_* call runs Init again.
        /// </summary>
        public void remove_Click(_DMSChartEvents_ClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_ClickDelegate != null) && helper.m_ClickDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a DataUpdated handler; helpers for other events are skipped because their
        /// DataUpdated field is null, even when they hold the same delegate in another field.
        /// </summary>
        public void remove_DataUpdated(_DMSChartEvents_DataUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_DataUpdatedDelegate != null) && helper.m_DataUpdatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a DblClick handler by cookie; the scan goes from index 0 upward, so the
        /// oldest matching subscription is the one removed.
        /// </summary>
        public void remove_DblClick(_DMSChartEvents_DblClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_DblClickDelegate != null) && helper.m_DblClickDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a DonePainting handler. If no listed helper matches, the loop runs through
        /// all count entries and exits with the list, the registrations and the connection point
        /// unchanged.
        /// </summary>
        public void remove_DonePainting(_DMSChartEvents_DonePaintingEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_DonePaintingDelegate != null) && helper.m_DonePaintingDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a FootnoteActivated handler; the connection point is released only when
        /// this removal leaves no helpers of any event type.
        /// </summary>
        public void remove_FootnoteActivated(_DMSChartEvents_FootnoteActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_FootnoteActivatedDelegate != null) && helper.m_FootnoteActivatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a FootnoteSelected handler. Example: count 5 with the match at index 3;
        /// RemoveAt(3) shifts index 4 down, but the break ends the loop before that shift matters.
        /// </summary>
        public void remove_FootnoteSelected(_DMSChartEvents_FootnoteSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_FootnoteSelectedDelegate != null) && helper.m_FootnoteSelectedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a FootnoteUpdated handler, removing one matching helper and unadvising its
        /// cookie under the instance lock.
        /// </summary>
        public void remove_FootnoteUpdated(_DMSChartEvents_FootnoteUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_FootnoteUpdatedDelegate != null) && helper.m_FootnoteUpdatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a KeyDown handler; to drop every KeyDown subscription of a handler added n
        /// times, this must be called n times.
        /// </summary>
        public void remove_KeyDown(_DMSChartEvents_KeyDownEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_KeyDownDelegate != null) && helper.m_KeyDownDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a KeyPress handler. The order RemoveAt, Unadvise, then the optional release
        /// keeps the list and the registrations in step when every call succeeds.
        /// </summary>
        public void remove_KeyPress(_DMSChartEvents_KeyPressEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_KeyPressDelegate != null) && helper.m_KeyPressDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a KeyUp handler; once the list is null from an earlier teardown, this
        /// returns immediately without calling into COM.
        /// </summary>
        public void remove_KeyUp(_DMSChartEvents_KeyUpEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_KeyUpDelegate != null) && helper.m_KeyUpDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a LegendActivated handler. Example: list [LegendActivated X] only; count 1,
        /// match at index 0, removed, unadvised, then the connection point is released and both
        /// fields become null.
        /// </summary>
        public void remove_LegendActivated(_DMSChartEvents_LegendActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_LegendActivatedDelegate != null) && helper.m_LegendActivatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a LegendSelected handler; matching uses delegate equality, not reference
        /// identity, so an equal delegate passed here removes the stored one.
        /// </summary>
        public void remove_LegendSelected(_DMSChartEvents_LegendSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_LegendSelectedDelegate != null) && helper.m_LegendSelectedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a LegendUpdated handler, touching at most one helper per call.
        /// </summary>
        public void remove_LegendUpdated(_DMSChartEvents_LegendUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_LegendUpdatedDelegate != null) && helper.m_LegendUpdatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a MouseDown handler; other MouseDown subscriptions with different handlers
        /// fail the Equals test and stay registered.
        /// </summary>
        public void remove_MouseDown(_DMSChartEvents_MouseDownEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_MouseDownDelegate != null) && helper.m_MouseDownDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a MouseMove handler. Example: count 2, both helpers for MouseMove with
        /// handlers P and Q; removing Q finds index 1, and since count 2 exceeds 1 the connection
        /// point is kept for P.
        /// </summary>
        public void remove_MouseMove(_DMSChartEvents_MouseMoveEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_MouseMoveDelegate != null) && helper.m_MouseMoveDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a MouseUp handler, unadvising the cookie recorded when that helper was
        /// added.
        /// </summary>
        public void remove_MouseUp(_DMSChartEvents_MouseUpEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_MouseUpDelegate != null) && helper.m_MouseUpDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an OLECompleteDrag handler; the shared count across event types means this
        /// removal releases the connection point only if no other subscription of any kind remains.
        /// </summary>
        public void remove_OLECompleteDrag(_DMSChartEvents_OLECompleteDragEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_OLECompleteDragDelegate != null) && helper.m_OLECompleteDragDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an OLEDragDrop handler by locating its helper, dropping it from the list
        /// and ending its COM registration.
        /// </summary>
        public void remove_OLEDragDrop(_DMSChartEvents_OLEDragDropEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_OLEDragDropDelegate != null) && helper.m_OLEDragDropDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an OLEDragOver handler; a handler that was subscribed to a different event
        /// is not found here, because only the OLEDragOver field is compared.
        /// </summary>
        public void remove_OLEDragOver(_DMSChartEvents_OLEDragOverEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_OLEDragOverDelegate != null) && helper.m_OLEDragOverDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an OLEGiveFeedback handler. Example: list of 1 whose only helper is for
        /// KeyUp; count is 1 but nothing matches, so no RemoveAt runs and the connection point is
        /// kept.
        /// </summary>
        public void remove_OLEGiveFeedback(_DMSChartEvents_OLEGiveFeedbackEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_OLEGiveFeedbackDelegate != null) && helper.m_OLEGiveFeedbackDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an OLESetData handler, removing the first equal match and leaving later
        /// duplicates in place.
        /// </summary>
        public void remove_OLESetData(_DMSChartEvents_OLESetDataEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_OLESetDataDelegate != null) && helper.m_OLESetDataDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an OLEStartDrag handler; the teardown branch runs only inside a successful
        /// match, so a failed search never releases the connection point.
        /// </summary>
        public void remove_OLEStartDrag(_DMSChartEvents_OLEStartDragEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_OLEStartDragDelegate != null) && helper.m_OLEStartDragDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a PlotActivated handler under the instance lock, so an add running on
        /// another thread cannot append while this scan runs.
        /// </summary>
        public void remove_PlotActivated(_DMSChartEvents_PlotActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_PlotActivatedDelegate != null) && helper.m_PlotActivatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a PlotSelected handler, unadvising its cookie and dropping the helper from
        /// the shared list.
        /// </summary>
        public void remove_PlotSelected(_DMSChartEvents_PlotSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_PlotSelectedDelegate != null) && helper.m_PlotSelectedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a PlotUpdated handler. Example: list [PlotUpdated H] then
        /// remove_PlotUpdated(H) then add_PlotUpdated(H): the removal tears down, and the add runs
        /// Init to get a connection point again.
        /// </summary>
        public void remove_PlotUpdated(_DMSChartEvents_PlotUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_PlotUpdatedDelegate != null) && helper.m_PlotUpdatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a PointActivated handler; after the last helper of any kind goes, the
        /// connection point wrapper is released and the list is set to null.
        /// </summary>
        public void remove_PointActivated(_DMSChartEvents_PointActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_PointActivatedDelegate != null) && helper.m_PointActivatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a PointLabelActivated handler, checking the PointLabelActivated field for
        /// null before Equals so helpers for other events are passed over.
        /// </summary>
        public void remove_PointLabelActivated(_DMSChartEvents_PointLabelActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_PointLabelActivatedDelegate != null) && helper.m_PointLabelActivatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a PointLabelSelected handler; only one helper is removed per call, then the
        /// loop breaks.
        /// </summary>
        public void remove_PointLabelSelected(_DMSChartEvents_PointLabelSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_PointLabelSelectedDelegate != null) && helper.m_PointLabelSelectedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a PointLabelUpdated handler by cookie, leaving every other listed
        /// registration active.
        /// </summary>
        public void remove_PointLabelUpdated(_DMSChartEvents_PointLabelUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_PointLabelUpdatedDelegate != null) && helper.m_PointLabelUpdatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a PointSelected handler. With count 0 the loop body never runs; that state
        /// does not arise here, since an emptied list is nulled rather than kept.
        /// </summary>
        public void remove_PointSelected(_DMSChartEvents_PointSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_PointSelectedDelegate != null) && helper.m_PointSelectedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a PointUpdated handler; a null list from an earlier teardown makes this a
        /// no-op.
        /// </summary>
        public void remove_PointUpdated(_DMSChartEvents_PointUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_PointUpdatedDelegate != null) && helper.m_PointUpdatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a SeriesActivated handler, removing the oldest equal subscription first
        /// because the scan starts at index 0.
        /// </summary>
        public void remove_SeriesActivated(_DMSChartEvents_SeriesActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_SeriesActivatedDelegate != null) && helper.m_SeriesActivatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a SeriesSelected handler; the connection point is released only when the
        /// count read at entry was 1 or less.
        /// </summary>
        public void remove_SeriesSelected(_DMSChartEvents_SeriesSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_SeriesSelectedDelegate != null) && helper.m_SeriesSelectedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a SeriesUpdated handler. Example: count 3 with helpers for SeriesUpdated,
        /// Click and SeriesUpdated all holding handler H; index 0 is removed and index 2 stays
        /// until a second call.
        /// </summary>
        public void remove_SeriesUpdated(_DMSChartEvents_SeriesUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_SeriesUpdatedDelegate != null) && helper.m_SeriesUpdatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a TitleActivated handler by finding its helper, removing it and unadvising
        /// the stored cookie.
        /// </summary>
        public void remove_TitleActivated(_DMSChartEvents_TitleActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_TitleActivatedDelegate != null) && helper.m_TitleActivatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a TitleSelected handler; handlers subscribed to other title events are not
        /// matched, since each event has its own delegate field.
        /// </summary>
        public void remove_TitleSelected(_DMSChartEvents_TitleSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_TitleSelectedDelegate != null) && helper.m_TitleSelectedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes a TitleUpdated handler, tearing down the connection only when this was the
        /// final listed helper.
        /// </summary>
        public void remove_TitleUpdated(_DMSChartEvents_TitleUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_TitleUpdatedDelegate != null) && helper.m_TitleUpdatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an AxisActivated handler. Example: after three AxisActivated adds, three
        /// calls are needed; the third sees count 1 and releases the connection point.
        /// </summary>
        public void remove_AxisActivated(_DMSChartEvents_AxisActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_AxisActivatedDelegate != null) && helper.m_AxisActivatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an AxisLabelActivated handler, comparing only the AxisLabelActivated field
        /// of each helper.
        /// </summary>
        public void remove_AxisLabelActivated(_DMSChartEvents_AxisLabelActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_AxisLabelActivatedDelegate != null) && helper.m_AxisLabelActivatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an AxisLabelSelected handler; the break right after a removal ensures only
        /// one helper leaves per call.
        /// </summary>
        public void remove_AxisLabelSelected(_DMSChartEvents_AxisLabelSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_AxisLabelSelectedDelegate != null) && helper.m_AxisLabelSelectedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an AxisLabelUpdated handler via the cookie stored on its helper when
        /// add_AxisLabelUpdated ran.
        /// </summary>
        public void remove_AxisLabelUpdated(_DMSChartEvents_AxisLabelUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_AxisLabelUpdatedDelegate != null) && helper.m_AxisLabelUpdatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an AxisSelected handler; if nothing matches, every listed registration and
        /// the connection point are left as they were.
        /// </summary>
        public void remove_AxisSelected(_DMSChartEvents_AxisSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_AxisSelectedDelegate != null) && helper.m_AxisSelectedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an AxisTitleActivated handler under the lock shared with all subscribe
        /// methods.
        /// </summary>
        public void remove_AxisTitleActivated(_DMSChartEvents_AxisTitleActivatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_AxisTitleActivatedDelegate != null) && helper.m_AxisTitleActivatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an AxisTitleSelected handler; removing it while other events still have
        /// helpers keeps the connection point alive for them.
        /// </summary>
        public void remove_AxisTitleSelected(_DMSChartEvents_AxisTitleSelectedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_AxisTitleSelectedDelegate != null) && helper.m_AxisTitleSelectedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an AxisTitleUpdated handler, removing one helper and unadvising its cookie.
        /// </summary>
        public void remove_AxisTitleUpdated(_DMSChartEvents_AxisTitleUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_AxisTitleUpdatedDelegate != null) && helper.m_AxisTitleUpdatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unsubscribes an AxisUpdated handler. Example: list [AxisUpdated Z] alone gives count 1,
        /// so this removal also releases the connection point, and the next add of any event
        /// reconnects through Init.
        /// </summary>
        public void remove_AxisUpdated(_DMSChartEvents_AxisUpdatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    _DMSChartEvents_SinkHelper helper;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        helper = (_DMSChartEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                        if ((helper.m_AxisUpdatedDelegate != null) && helper.m_AxisUpdatedDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Stores the COM object cast to IConnectionPointContainer; the connection point itself is
        /// not looked up until the first add_* call. An object that does not support the interface
        /// makes the cast throw InvalidCastException here.
        /// </summary>
        public _DMSChartEvents_EventProvider(object commonObject)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) commonObject;
        }
        /// <summary>
        /// Runs this class's Finalize method directly, then tells the garbage collector not to
        /// finalize the object again.
        /// </summary>
        public void Dispose()
        {
            // Finalize is a method of this partial class; calling it from Dispose runs that
            // cleanup at a known time instead of waiting for the finalizer thread.
            Finalize();
            // SuppressFinalize removes the object from finalization, so the cleanup just run by
            // Finalize is not repeated when the object is collected.
            System.GC.SuppressFinalize(this);
        }
    }
}
