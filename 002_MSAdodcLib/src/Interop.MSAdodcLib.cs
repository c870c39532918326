/*
 * Bridges COM connection-point events to .NET delegates for a source object that raises recordset,
 * field, error and mouse events. DAdodcEvents_EventProvider wraps that source. The first add_*
 * call looks up its connection point, and every handler added gets its own
 * DAdodcEvents_SinkHelper, which is advised to that connection point and kept in a list with its
 * cookie. The source then calls the DAdodcEvents methods on each advised sink, and each sink
 * forwards only the event whose delegate it holds, passing ref and out values back to the source.
 * A remove_* call unadvises the first matching sink, and removing the only remaining sink releases
 * the connection point, so a later add_* repeats the lookup; every add and remove locks on the
 * provider instance.
 */
namespace MSAdodcLib {
    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so COM reaches this sink only
    /// through the DAdodcEvents interface it implements. FHidden marks the type as hidden in type
    /// library browsers.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class DAdodcEvents_SinkHelper : DAdodcEvents {
        /// <summary>
        /// The add_* method that creates a sink sets one of these thirteen delegate fields, and the
        /// rest stay null from the constructor. So for each event the source raises, only the sink
        /// holding that event's delegate forwards it, and every other sink returns at its null
        /// check.
        /// </summary>
        public DAdodcEvents_WillMoveEventHandler m_WillMoveDelegate;

        public DAdodcEvents_MoveCompleteEventHandler m_MoveCompleteDelegate;

        public DAdodcEvents_WillChangeFieldEventHandler m_WillChangeFieldDelegate;

        public DAdodcEvents_FieldChangeCompleteEventHandler m_FieldChangeCompleteDelegate;

        public DAdodcEvents_WillChangeRecordEventHandler m_WillChangeRecordDelegate;

        public DAdodcEvents_RecordChangeCompleteEventHandler m_RecordChangeCompleteDelegate;

        public DAdodcEvents_WillChangeRecordsetEventHandler m_WillChangeRecordsetDelegate;

        public DAdodcEvents_RecordsetChangeCompleteEventHandler m_RecordsetChangeCompleteDelegate;

        public DAdodcEvents_EndOfRecordsetEventHandler m_EndOfRecordsetDelegate;

        public DAdodcEvents_ErrorEventHandler m_ErrorDelegate;

        public DAdodcEvents_MouseDownEventHandler m_MouseDownDelegate;

        public DAdodcEvents_MouseMoveEventHandler m_MouseMoveDelegate;

        public DAdodcEvents_MouseUpEventHandler m_MouseUpDelegate;

        /// <summary>
        /// Token returned by IConnectionPoint.Advise for this sink; the remove_* methods pass it to
        /// Unadvise to detach exactly this sink from the source. It stays 0 until the provider
        /// stores the real value right after Advise.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The handler is copied to a local before the null test, so a field cleared between the
        /// test and the call cannot cause a null invocation. The delegate takes the status as out,
        /// so the value the handler assigns is written through the ref parameter back to the COM
        /// caller.
        /// </summary>
        public void WillMove(ADODB.EventReasonEnum adReason, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset) {
            DAdodcEvents_WillMoveEventHandler h = m_WillMoveDelegate;
            if (h != null) {
                h.Invoke(adReason, out adStatus, pRecordset);
            }
        }

        /// <summary>
        /// Passes the source's error object to the handler as given. The handler's status
        /// assignment returns to the source in the same way as in WillMove.
        /// </summary>
        public void MoveComplete(ADODB.EventReasonEnum adReason, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset) {
            DAdodcEvents_MoveCompleteEventHandler h = m_MoveCompleteDelegate;
            if (h != null) {
                h.Invoke(adReason, pError, out adStatus, pRecordset);
            }
        }

        /// <summary>
        /// Fields is passed by ref in both directions, so a handler that replaces the object
        /// changes what the COM caller sees after return. cFields is only passed through.
        /// </summary>
        public void WillChangeField(int cFields, ref object Fields, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset) {
            DAdodcEvents_WillChangeFieldEventHandler h = m_WillChangeFieldDelegate;
            if (h != null) {
                h.Invoke(cFields, ref Fields, out adStatus, pRecordset);
            }
        }

        /// <summary>
        /// Same as WillChangeField, with the source's error object added between Fields and the
        /// status; Fields and the status both flow back to the caller.
        /// </summary>
        public void FieldChangeComplete(int cFields, ref object Fields, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset) {
            DAdodcEvents_FieldChangeCompleteEventHandler h = m_FieldChangeCompleteDelegate;
            if (h != null) {
                h.Invoke(cFields, ref Fields, pError, out adStatus, pRecordset);
            }
        }

        /// <summary>
        /// cRecords is forwarded unchanged as a value; only the status can be changed by the
        /// handler.
        /// </summary>
        public void WillChangeRecord(ADODB.EventReasonEnum adReason, int cRecords, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset) {
            DAdodcEvents_WillChangeRecordEventHandler h = m_WillChangeRecordDelegate;
            if (h != null) {
                h.Invoke(adReason, cRecords, out adStatus, pRecordset);
            }
        }

        /// <summary>
        /// Forwards the reason, record count and error object as values. Only the status returns to
        /// the source.
        /// </summary>
        public void RecordChangeComplete(ADODB.EventReasonEnum adReason, int cRecords, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset) {
            DAdodcEvents_RecordChangeCompleteEventHandler h = m_RecordChangeCompleteDelegate;
            if (h != null) {
                h.Invoke(adReason, cRecords, pError, out adStatus, pRecordset);
            }
        }

        /// <summary>
        /// Same shape as WillMove, with its own delegate field, so a WillMove handler is never
        /// called from here.
        /// </summary>
        public void WillChangeRecordset(ADODB.EventReasonEnum adReason, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset) {
            DAdodcEvents_WillChangeRecordsetEventHandler h = m_WillChangeRecordsetDelegate;
            if (h != null) {
                h.Invoke(adReason, out adStatus, pRecordset);
            }
        }

        /// <summary>
        /// Forwards the reason and error object as values, and the status returns through the out
        /// parameter.
        /// </summary>
        public void RecordsetChangeComplete(ADODB.EventReasonEnum adReason, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset) {
            DAdodcEvents_RecordsetChangeCompleteEventHandler h = m_RecordsetChangeCompleteDelegate;
            if (h != null) {
                h.Invoke(adReason, pError, out adStatus, pRecordset);
            }
        }

        /// <summary>
        /// fMoreData is passed by ref, so a handler that sets it hands that flag back to the source
        /// along with the status.
        /// </summary>
        public void EndOfRecordset(ref bool fMoreData, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset) {
            DAdodcEvents_EndOfRecordsetEventHandler h = m_EndOfRecordsetDelegate;
            if (h != null) {
                h.Invoke(ref fMoreData, out adStatus, pRecordset);
            }
        }

        /// <summary>
        /// Description and fCancelDisplay are ref, so a handler can rewrite the description or set
        /// the cancel flag and the source reads both back. The other five arguments are values.
        /// </summary>
        public void Error(int Number, ref string Description, int Scode, string Source, string HelpFile, int HelpContext, ref bool fCancelDisplay) {
            DAdodcEvents_ErrorEventHandler h = m_ErrorDelegate;
            if (h != null) {
                h.Invoke(Number, ref Description, Scode, Source, HelpFile, HelpContext, ref fCancelDisplay);
            }
        }

        /// <summary>
        /// All four arguments are value parameters and nothing is returned, so the handler cannot
        /// change anything the source sees.
        /// </summary>
        public void MouseDown(short Button, short Shift, int X, int Y) {
            DAdodcEvents_MouseDownEventHandler h = m_MouseDownDelegate;
            if (h != null) {
                h.Invoke(Button, Shift, X, Y);
            }
        }

        /// <summary>
        /// Same forwarding as MouseDown, through its own delegate field.
        /// </summary>
        public void MouseMove(short Button, short Shift, int X, int Y) {
            DAdodcEvents_MouseMoveEventHandler h = m_MouseMoveDelegate;
            if (h != null) {
                h.Invoke(Button, Shift, X, Y);
            }
        }

        /// <summary>
        /// Same forwarding as MouseDown, through its own delegate field.
        /// </summary>
        public void MouseUp(short Button, short Shift, int X, int Y) {
            DAdodcEvents_MouseUpEventHandler h = m_MouseUpDelegate;
            if (h != null) {
                h.Invoke(Button, Shift, X, Y);
            }
        }

        /// <summary>
        /// Internal, so sinks are created only within this assembly, here by the add_* methods. The
        /// assignments match the fields' default values; the cookie and one delegate are filled in
        /// by the provider after Advise.
        /// </summary>
        internal DAdodcEvents_SinkHelper() {
            m_dwCookie = 0;
            m_WillMoveDelegate = null;
            m_MoveCompleteDelegate = null;
            m_WillChangeFieldDelegate = null;
            m_FieldChangeCompleteDelegate = null;
            m_WillChangeRecordDelegate = null;
            m_RecordChangeCompleteDelegate = null;
            m_WillChangeRecordsetDelegate = null;
            m_RecordsetChangeCompleteDelegate = null;
            m_EndOfRecordsetDelegate = null;
            m_ErrorDelegate = null;
            m_MouseDownDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseUpDelegate = null;
        }
    }

    internal sealed partial class DAdodcEvents_EventProvider : DAdodcEvents_Event, System.IDisposable {
        /// <summary>
        /// The event source, cast in the constructor. Only Init uses it, to find the connection
        /// point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Sinks currently advised, in the order they were added. It is null before the first add_*
        /// and again after the only sink is removed. Removal searches from the start, so the
        /// earliest matching sink is the one detached.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Connection point shared by every sink. Null means it has not been looked up yet or has
        /// been released, and each add_* tests it to decide whether Init must run.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Builds the event interface IID from a fixed 16-byte array, asks the container for the
        /// matching connection point and starts an empty sink list. It runs under the caller's lock
        /// whenever m_ConnectionPoint is null, so after a full release the next add_* repeats the
        /// lookup. A failure HRESULT from FindConnectionPoint is raised as an exception that leaves
        /// the add_* call before any sink is advised.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
            System.Guid eventsIid;
            byte[] iidBytes = new byte[16];
            iidBytes[0] = 162;
            iidBytes[1] = 122;
            iidBytes[2] = 57;
            iidBytes[3] = 103;
            iidBytes[4] = 177;
            iidBytes[5] = 127;
            iidBytes[6] = 208;
            iidBytes[7] = 17;
            iidBytes[8] = 177;
            iidBytes[9] = 72;
            iidBytes[10] = 0;
            iidBytes[11] = 160;
            iidBytes[12] = 201;
            iidBytes[13] = 34;
            iidBytes[14] = 232;
            iidBytes[15] = 32;
            // Guid(byte[]) needs exactly 16 bytes and reads the first eight as the little-endian
            // Data1, Data2 and Data3 fields, so this array follows the binary layout, not the text
            // form.
            eventsIid = new System.Guid(iidBytes);
            // The connection point comes back through the out local and is stored in the field
            // only after the call returns.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref eventsIid, out connectionPoint);
            m_ConnectionPoint = connectionPoint;
            // A new list replaces any earlier one. This only happens while m_ConnectionPoint is
            // null, and the release path in every remove_* method also sets the old list to null.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Each call advises a new sink, even for a handler already added. Adding the same delegate
        /// twice makes the source call it twice per event, and two remove_WillMove calls are needed
        /// to stop it. Locking on this serialises the lookup, Advise and list update against every
        /// other add and remove.
        /// </summary>
        public void add_WillMove(DAdodcEvents_WillMoveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                // Advise hands the sink to the COM source and returns its cookie. If Advise
                // throws, the sink never reaches the list, and the finally block still releases
                // the lock.
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                // The delegate is stored only after Advise returns. An event raised in between
                // reaches a sink whose fields are all null and is dropped by its null checks.
                sink.m_WillMoveDelegate = handler;
                // The list keeps the sink and its cookie so the matching remove_* call can find it
                // and unadvise it.
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Searches the list from index 0 for the first sink whose WillMove delegate equals the
        /// handler (delegate equality, meaning the same target and method). It removes that sink,
        /// unadvises its cookie and stops. A handler that was never added, or a call before any
        /// add, changes nothing and throws nothing.
        /// </summary>
        public void remove_WillMove(DAdodcEvents_WillMoveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // Null before the first add and after a full release, so removing then is a no-op.
                if (m_aEventSinkHelpers != null) {
                    // count is read once before the loop. The loop exits right after RemoveAt, so
                    // the shrinking list is never indexed past its end.
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_WillMoveDelegate != null && sink.m_WillMoveDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                // count is the size before removal. Example: with two sinks, count
                                // is 2, so after one is removed the connection point stays and the
                                // other sink keeps receiving events. With a single sink, count is
                                // 1, so the code falls through and returns the provider to its
                                // state before the first add.
                                if (count > 1) {
                                    break;
                                }
                                // Drops this provider's reference to the COM connection point
                                // before the field is cleared, so the next add_* gets a fresh one
                                // through Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            // No match at this index; move on, and stop once every sink that was
                            // present at the start has been checked.
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern as add_WillMove, storing the handler in m_MoveCompleteDelegate. Sinks for
        /// different events share the one connection point and the one list.
        /// </summary>
        public void add_MoveComplete(DAdodcEvents_MoveCompleteEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_MoveCompleteDelegate = handler;
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only sinks whose m_MoveCompleteDelegate is set can match. So this never detaches a sink
        /// added for another event, even when the same delegate object was added there too.
        /// </summary>
        public void remove_MoveComplete(DAdodcEvents_MoveCompleteEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_MoveCompleteDelegate != null && sink.m_MoveCompleteDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern, storing the handler in m_WillChangeFieldDelegate; one sink and one cookie
        /// per call.
        /// </summary>
        public void add_WillChangeField(DAdodcEvents_WillChangeFieldEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_WillChangeFieldDelegate = handler;
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes at most one sink per call. If the same handler was added three times, three
        /// calls are needed before it stops receiving WillChangeField events.
        /// </summary>
        public void remove_WillChangeField(DAdodcEvents_WillChangeFieldEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_WillChangeFieldDelegate != null && sink.m_WillChangeFieldDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern, storing the handler in m_FieldChangeCompleteDelegate. Init runs here only
        /// if no add has yet looked up the connection point, or the last sink was removed.
        /// </summary>
        public void add_FieldChangeComplete(DAdodcEvents_FieldChangeCompleteEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_FieldChangeCompleteDelegate = handler;
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search as remove_WillMove, matched on m_FieldChangeCompleteDelegate.
        /// </summary>
        public void remove_FieldChangeComplete(DAdodcEvents_FieldChangeCompleteEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_FieldChangeCompleteDelegate != null && sink.m_FieldChangeCompleteDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                // The release test checks whether the list held one sink before
                                // this removal, not whether it is empty now. Either way, that is
                                // the same condition, because only one sink is removed per call.
                                if (count > 1) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern, storing the handler in m_WillChangeRecordDelegate.
        /// </summary>
        public void add_WillChangeRecord(DAdodcEvents_WillChangeRecordEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_WillChangeRecordDelegate = handler;
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Example: if the list holds only a MouseUp sink for handler h, remove_WillChangeRecord(h)
        /// sees count 1, skips index 0 because its WillChangeRecord field is null, reaches index 1
        /// &gt;= 1 and stops. Nothing is unadvised or released.
        /// </summary>
        public void remove_WillChangeRecord(DAdodcEvents_WillChangeRecordEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_WillChangeRecordDelegate != null && sink.m_WillChangeRecordDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern, storing the handler in m_RecordChangeCompleteDelegate.
        /// </summary>
        public void add_RecordChangeComplete(DAdodcEvents_RecordChangeCompleteEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_RecordChangeCompleteDelegate = handler;
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search, matched on m_RecordChangeCompleteDelegate. Unadvise is called only after
        /// the sink has left the list.
        /// </summary>
        public void remove_RecordChangeComplete(DAdodcEvents_RecordChangeCompleteEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_RecordChangeCompleteDelegate != null && sink.m_RecordChangeCompleteDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern, storing the handler in m_WillChangeRecordsetDelegate.
        /// </summary>
        public void add_WillChangeRecordset(DAdodcEvents_WillChangeRecordsetEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_WillChangeRecordsetDelegate = handler;
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search, matched on m_WillChangeRecordsetDelegate. The lock is held across Unadvise
        /// and any release.
        /// </summary>
        public void remove_WillChangeRecordset(DAdodcEvents_WillChangeRecordsetEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_WillChangeRecordsetDelegate != null && sink.m_WillChangeRecordsetDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern, storing the handler in m_RecordsetChangeCompleteDelegate.
        /// </summary>
        public void add_RecordsetChangeComplete(DAdodcEvents_RecordsetChangeCompleteEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_RecordsetChangeCompleteDelegate = handler;
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search, matched on m_RecordsetChangeCompleteDelegate.
        /// </summary>
        public void remove_RecordsetChangeComplete(DAdodcEvents_RecordsetChangeCompleteEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_RecordsetChangeCompleteDelegate != null && sink.m_RecordsetChangeCompleteDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern, storing the handler in m_EndOfRecordsetDelegate.
        /// </summary>
        public void add_EndOfRecordset(DAdodcEvents_EndOfRecordsetEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_EndOfRecordsetDelegate = handler;
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search, matched on m_EndOfRecordsetDelegate.
        /// </summary>
        public void remove_EndOfRecordset(DAdodcEvents_EndOfRecordsetEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_EndOfRecordsetDelegate != null && sink.m_EndOfRecordsetDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern, storing the handler in m_ErrorDelegate.
        /// </summary>
        public void add_Error(DAdodcEvents_ErrorEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_ErrorDelegate = handler;
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Example: with list [s0 WillMove h1, s1 Error h2, s2 Error h2], count is 3. Index 0 is
        /// skipped, and index 1 matches, leaving [s0, s2]. s1's cookie is unadvised, and since 3
        /// &gt; 1 the loop stops. h2 is still called once per Error through s2.
        /// </summary>
        public void remove_Error(DAdodcEvents_ErrorEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_ErrorDelegate != null && sink.m_ErrorDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern, storing the handler in m_MouseDownDelegate.
        /// </summary>
        public void add_MouseDown(DAdodcEvents_MouseDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_MouseDownDelegate = handler;
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search, matched on m_MouseDownDelegate.
        /// </summary>
        public void remove_MouseDown(DAdodcEvents_MouseDownEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_MouseDownDelegate != null && sink.m_MouseDownDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern, storing the handler in m_MouseMoveDelegate.
        /// </summary>
        public void add_MouseMove(DAdodcEvents_MouseMoveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_MouseMoveDelegate = handler;
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search, matched on m_MouseMoveDelegate.
        /// </summary>
        public void remove_MouseMove(DAdodcEvents_MouseMoveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_MouseMoveDelegate != null && sink.m_MouseMoveDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same pattern, storing the handler in m_MouseUpDelegate.
        /// </summary>
        public void add_MouseUp(DAdodcEvents_MouseUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                DAdodcEvents_SinkHelper sink = new DAdodcEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                sink.m_MouseUpDelegate = handler;
                m_aEventSinkHelpers.Add(sink);
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search, matched on m_MouseUpDelegate.
        /// </summary>
        public void remove_MouseUp(DAdodcEvents_MouseUpEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        while (true) {
                            DAdodcEvents_SinkHelper sink = (DAdodcEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (sink.m_MouseUpDelegate != null && sink.m_MouseUpDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = index + 1;
                            if (index >= count) {
                                break;
                            }
                        }
                    }
                }
            }
             finally {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only stores the source; the connection point lookup waits for the first add_* call. The
        /// cast throws InvalidCastException when the object does not implement
        /// IConnectionPointContainer.
        /// </summary>
        public DAdodcEvents_EventProvider(object container) {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }

        /// <summary>
        /// Calls Finalize directly. GC.SuppressFinalize then removes the object from the
        /// finalization queue, so the runtime does not call Finalize a second time.
        /// </summary>
        public void Dispose() {
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
}
