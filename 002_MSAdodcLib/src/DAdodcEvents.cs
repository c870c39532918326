/*
 * Declares the ADO Data Control's event surface for .NET code: one delegate per event, the
 * DAdodcEvents sink interface the control calls, and DAdodcEvents_Event, whose events callers
 * subscribe to. DAdodcEvents_EventProvider implements DAdodcEvents_Event. Each event's add and
 * remove passes the handler straight to the provider's add_ or remove_ method of the same name.
 * Teardown takes the provider's lock, detaches its connection point and sink list from the fields,
 * unadvises each sink by its cookie, and then releases the connection point. Both fields are null
 * afterwards, so a second teardown finds nothing to do.
 */
namespace MSAdodcLib {
    // The delegates of the ADO Data Control's events: status comes back to the control (out),
    // Fields, fMoreData, Description and fCancelDisplay go both ways (ref).
    public delegate void DAdodcEvents_WillMoveEventHandler(ADODB.EventReasonEnum adReason, out ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
    /// <summary>
    /// Each delegate's parameters match the DAdodcEvents method of the same name, except that the
    /// status the interface takes by ref is out here. A handler therefore cannot read the status
    /// the control passed in, and it must assign one.
    /// </summary>
    public delegate void DAdodcEvents_MoveCompleteEventHandler(ADODB.EventReasonEnum adReason, ADODB.Error pError, out ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
    public delegate void DAdodcEvents_WillChangeFieldEventHandler(int cFields, ref object Fields, out ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
    public delegate void DAdodcEvents_FieldChangeCompleteEventHandler(int cFields, ref object Fields, ADODB.Error pError, out ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
    public delegate void DAdodcEvents_WillChangeRecordEventHandler(ADODB.EventReasonEnum adReason, int cRecords, out ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
    public delegate void DAdodcEvents_RecordChangeCompleteEventHandler(ADODB.EventReasonEnum adReason, int cRecords, ADODB.Error pError, out ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
    public delegate void DAdodcEvents_WillChangeRecordsetEventHandler(ADODB.EventReasonEnum adReason, out ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
    public delegate void DAdodcEvents_RecordsetChangeCompleteEventHandler(ADODB.EventReasonEnum adReason, ADODB.Error pError, out ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
    public delegate void DAdodcEvents_EndOfRecordsetEventHandler(ref bool fMoreData, out ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
    /// <summary>
    /// Error has no status parameter, so its answer goes back only through Description and
    /// fCancelDisplay.
    /// </summary>
    public delegate void DAdodcEvents_ErrorEventHandler(int Number, ref string Description, int Scode, string Source, string HelpFile, int HelpContext, ref bool fCancelDisplay);
    /// <summary>
    /// The three mouse delegates share one shape and carry nothing back to the control.
    /// </summary>
    public delegate void DAdodcEvents_MouseDownEventHandler(short Button, short Shift, int X, int Y);
    public delegate void DAdodcEvents_MouseMoveEventHandler(short Button, short Shift, int X, int Y);
    public delegate void DAdodcEvents_MouseUpEventHandler(short Button, short Shift, int X, int Y);

    /// <summary>
    /// The control's event (source) interface, which each sink implements. Its GUID is the IID
    /// the provider asks the control's connection point container for.
    /// </summary>
    [System.Runtime.InteropServices.Guid("67397AA2-7FB1-11D0-B148-00A0C922E820")]
    public interface DAdodcEvents {
        /// <summary>
        /// The control calls these methods on every advised sink, and each ref parameter's final
        /// value is what the control sees.
        /// </summary>
        void WillMove(ADODB.EventReasonEnum adReason, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
        void MoveComplete(ADODB.EventReasonEnum adReason, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
        void WillChangeField(int cFields, ref object Fields, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
        void FieldChangeComplete(int cFields, ref object Fields, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
        void WillChangeRecord(ADODB.EventReasonEnum adReason, int cRecords, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
        void RecordChangeComplete(ADODB.EventReasonEnum adReason, int cRecords, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
        void WillChangeRecordset(ADODB.EventReasonEnum adReason, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
        void RecordsetChangeComplete(ADODB.EventReasonEnum adReason, ADODB.Error pError, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
        /// <summary>
        /// fMoreData is ref on both sides. In the tests, a handler that flips it from false makes
        /// the control read true.
        /// </summary>
        void EndOfRecordset(ref bool fMoreData, ref ADODB.EventStatusEnum adStatus, ADODB.Recordset pRecordset);
        void Error(int Number, ref string Description, int Scode, string Source, string HelpFile, int HelpContext, ref bool fCancelDisplay);
        void MouseDown(short Button, short Shift, int X, int Y);
        void MouseMove(short Button, short Shift, int X, int Y);
        void MouseUp(short Button, short Shift, int X, int Y);
    }

    /// <summary>
    /// The events a caller subscribes to. ComEventInterface names the provider that turns each
    /// subscription into an advised sink.
    /// </summary>
    [System.Runtime.InteropServices.ComEventInterface(typeof(DAdodcEvents), typeof(DAdodcEvents_EventProvider))]
    public interface DAdodcEvents_Event {
        /// <summary>
        /// Each event's type is the delegate with the event's name. A handler's out status
        /// therefore becomes the ref status of the matching DAdodcEvents method.
        /// </summary>
        event DAdodcEvents_WillMoveEventHandler WillMove;
        event DAdodcEvents_MoveCompleteEventHandler MoveComplete;
        event DAdodcEvents_WillChangeFieldEventHandler WillChangeField;
        event DAdodcEvents_FieldChangeCompleteEventHandler FieldChangeComplete;
        event DAdodcEvents_WillChangeRecordEventHandler WillChangeRecord;
        event DAdodcEvents_RecordChangeCompleteEventHandler RecordChangeComplete;
        event DAdodcEvents_WillChangeRecordsetEventHandler WillChangeRecordset;
        event DAdodcEvents_RecordsetChangeCompleteEventHandler RecordsetChangeComplete;
        event DAdodcEvents_EndOfRecordsetEventHandler EndOfRecordset;
        event DAdodcEvents_ErrorEventHandler Error;
        event DAdodcEvents_MouseDownEventHandler MouseDown;
        event DAdodcEvents_MouseMoveEventHandler MouseMove;
        event DAdodcEvents_MouseUpEventHandler MouseUp;
    }

    internal sealed partial class DAdodcEvents_EventProvider {
        /// <summary>
        /// These explicit implementations are reached only through a DAdodcEvents_Event reference,
        /// as Program and the tests use after casting the object Activator.CreateInstance returns.
        /// </summary>
        event DAdodcEvents_WillMoveEventHandler DAdodcEvents_Event.WillMove {
            add { add_WillMove(value); }
            remove { remove_WillMove(value); }
        }

        event DAdodcEvents_MoveCompleteEventHandler DAdodcEvents_Event.MoveComplete {
            add { add_MoveComplete(value); }
            remove { remove_MoveComplete(value); }
        }

        event DAdodcEvents_WillChangeFieldEventHandler DAdodcEvents_Event.WillChangeField {
            add { add_WillChangeField(value); }
            remove { remove_WillChangeField(value); }
        }

        event DAdodcEvents_FieldChangeCompleteEventHandler DAdodcEvents_Event.FieldChangeComplete {
            add { add_FieldChangeComplete(value); }
            remove { remove_FieldChangeComplete(value); }
        }

        event DAdodcEvents_WillChangeRecordEventHandler DAdodcEvents_Event.WillChangeRecord {
            add { add_WillChangeRecord(value); }
            remove { remove_WillChangeRecord(value); }
        }

        event DAdodcEvents_RecordChangeCompleteEventHandler DAdodcEvents_Event.RecordChangeComplete {
            add { add_RecordChangeComplete(value); }
            remove { remove_RecordChangeComplete(value); }
        }

        event DAdodcEvents_WillChangeRecordsetEventHandler DAdodcEvents_Event.WillChangeRecordset {
            add { add_WillChangeRecordset(value); }
            remove { remove_WillChangeRecordset(value); }
        }

        event DAdodcEvents_RecordsetChangeCompleteEventHandler DAdodcEvents_Event.RecordsetChangeComplete {
            add { add_RecordsetChangeComplete(value); }
            remove { remove_RecordsetChangeComplete(value); }
        }

        event DAdodcEvents_EndOfRecordsetEventHandler DAdodcEvents_Event.EndOfRecordset {
            add { add_EndOfRecordset(value); }
            remove { remove_EndOfRecordset(value); }
        }

        /// <summary>
        /// Error, MouseDown, MouseMove and MouseUp forward in the same way as the status-bearing
        /// events, even though their delegates have no status.
        /// </summary>
        event DAdodcEvents_ErrorEventHandler DAdodcEvents_Event.Error {
            add { add_Error(value); }
            remove { remove_Error(value); }
        }

        event DAdodcEvents_MouseDownEventHandler DAdodcEvents_Event.MouseDown {
            add { add_MouseDown(value); }
            remove { remove_MouseDown(value); }
        }

        event DAdodcEvents_MouseMoveEventHandler DAdodcEvents_Event.MouseMove {
            add { add_MouseMove(value); }
            remove { remove_MouseMove(value); }
        }

        event DAdodcEvents_MouseUpEventHandler DAdodcEvents_Event.MouseUp {
            add { add_MouseUp(value); }
            remove { remove_MouseUp(value); }
        }

        /// <summary>
        /// Unadvises every sink still in the list and releases the connection point. As a
        /// finalizer's body it lets no exception out.
        /// </summary>
        // Dispose calls this by name, which it could not do with a C# destructor.
#pragma warning disable CS0465
        private void Finalize() {
#pragma warning restore CS0465
            // Enter sits before the try, so Exit in the finally runs only when the lock was taken.
            // Other code that locks this same provider waits until teardown ends.
            System.Threading.Monitor.Enter(this);
            try {
                // Both fields are copied to locals and nulled before any Unadvise. A later call
                // then sees a null connection point and skips all the work, even if this call
                // stopped on an exception.
                System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = m_ConnectionPoint;
                System.Collections.ArrayList sinks = m_aEventSinkHelpers;
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
                // With no connection point there is nothing to unadvise, so the sink list is not
                // read at all.
                if (connectionPoint != null) {
                    foreach (DAdodcEvents_SinkHelper sink in sinks) {
                        connectionPoint.Unadvise(sink.m_dwCookie);
                    }
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(connectionPoint);
                }
            }
            catch (System.Exception) {
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
    }
}
