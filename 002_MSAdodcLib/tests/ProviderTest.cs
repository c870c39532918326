using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using ADODB;
using AdodcStub;
using MSAdodcLib;
using Xunit;

/// <summary>
/// The provider is reached as the runtime reaches it, through DAdodcEvents_Event's
/// ComEventInterface, on the stand-in control. A removal always leaves another handler advised:
/// the last one calls Marshal.ReleaseComObject, which takes only a real COM object.
/// </summary>
public class ProviderTest {
    private readonly Adodc control = new Adodc();
    private readonly DAdodcEvents_Event events;
    /// <summary>
    /// Each handler appends its own entry, so an assertion on this list checks both which handlers
    /// ran and in what order.
    /// </summary>
    private readonly List<string> calls = new List<string>();

    public ProviderTest() {
        ComEventInterfaceAttribute info = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(DAdodcEvents_Event), typeof(ComEventInterfaceAttribute));
        // The control is the one constructor argument passed to the provider.
        events = (DAdodcEvents_Event)Activator.CreateInstance(info.EventProvider, control);
    }

    /// <summary>
    /// Every call returns a new delegate. Two calls with the same name therefore never compare
    /// equal, which is why removing WillMove("never") matches nothing.
    /// </summary>
    private DAdodcEvents_WillMoveEventHandler WillMove(string name, EventStatusEnum answer) {
        return (EventReasonEnum reason, out EventStatusEnum status, Recordset rs) => {
            calls.Add(name + " " + reason);
            status = answer;
        };
    }

    /// <summary>
    /// The same status variable goes by ref to each sink in turn, so the result is what the last
    /// sink left. With no sinks it stays adStatusOK.
    /// </summary>
    private EventStatusEnum RaiseWillMove() {
        EventStatusEnum status = EventStatusEnum.adStatusOK;
        control.Raise(sink => sink.WillMove(EventReasonEnum.adRsnMove, ref status, null));
        return status;
    }

    [Fact]
    public void Subscribe_AdvisesASinkOnTheControlsConnectionPoint() {
        events.WillMove += WillMove("a", EventStatusEnum.adStatusOK);

        Assert.Equal(1, control.AdvisedCount);
    }

    [Fact]
    public void Receive_RunsTheHandlerAndHandsItsStatusBack() {
        events.WillMove += WillMove("a", EventStatusEnum.adStatusCancel);

        // The handler writes adStatusCancel to its out parameter, and that value reaches the
        // raiser's ref variable.
        Assert.Equal(EventStatusEnum.adStatusCancel, RaiseWillMove());
        Assert.Equal(new[] { "a adRsnMove" }, calls);
    }

    [Fact]
    public void Unsubscribe_UnadvisesTheSinkOfThatHandlerOnly() {
        DAdodcEvents_WillMoveEventHandler a = WillMove("a", EventStatusEnum.adStatusOK);
        events.WillMove += a;
        events.WillMove += WillMove("b", EventStatusEnum.adStatusOK);

        // Only b's sink remains, so the advised count is 1 and only b logs.
        events.WillMove -= a;
        RaiseWillMove();

        Assert.Equal(1, control.AdvisedCount);
        Assert.Equal(new[] { "b adRsnMove" }, calls);
    }

    [Fact]
    public void Dispose_UnadvisesEverySinkStillAdvised() {
        events.WillMove += WillMove("a", EventStatusEnum.adStatusOK);
        events.MouseDown += (short button, short shift, int x, int y) => calls.Add("down");

        ((IDisposable)events).Dispose();
        RaiseWillMove();

        Assert.Equal(0, control.AdvisedCount);
        Assert.Empty(calls);
    }

    [Fact]
    public void AHandlerAddedTwice_NeedsTwoRemovals() {
        DAdodcEvents_WillMoveEventHandler a = WillMove("a", EventStatusEnum.adStatusOK);
        events.WillMove += a;
        // Three adds and two removals of a leave a count of 1. After the first removal, one a sink
        // and the b sink still run, each logging once.
        events.WillMove += a;
        events.WillMove += WillMove("b", EventStatusEnum.adStatusOK);

        events.WillMove -= a;
        RaiseWillMove();
        Assert.Equal(new[] { "a adRsnMove", "b adRsnMove" }, calls);

        events.WillMove -= a;
        Assert.Equal(1, control.AdvisedCount);
    }

    [Fact]
    public void RemovingAHandlerNeverAdded_ChangesNothing() {
        // Removing an unknown handler, whether before any add or for an event with no handlers,
        // leaves the single advised sink alone.
        events.WillMove -= WillMove("never", EventStatusEnum.adStatusOK);
        events.WillMove += WillMove("a", EventStatusEnum.adStatusOK);

        events.WillMove -= WillMove("never", EventStatusEnum.adStatusOK);
        events.MouseUp -= (short button, short shift, int x, int y) => { };

        Assert.Equal(1, control.AdvisedCount);
    }

    [Fact]
    public void StatusAndRefArguments_ComeBackToTheControl() {
        events.Error += (int number, ref string text, int scode, string source, string helpFile, int helpContext, ref bool cancel) => {
            text = text + " (seen)";
            cancel = true;
        };
        events.EndOfRecordset += (ref bool more, out EventStatusEnum answer, Recordset rs) => {
            more = !more;
            answer = EventStatusEnum.adStatusUnwantedEvent;
        };
        events.WillChangeField += (int count, ref object changed, out EventStatusEnum answer, Recordset rs) => {
            changed = "new " + changed;
            answer = EventStatusEnum.adStatusCancel;
        };

        string description = "Disk full";
        bool cancelDisplay = false;
        bool moreData = false;
        object fields = "Name";
        EventStatusEnum endStatus = EventStatusEnum.adStatusOK;
        EventStatusEnum fieldStatus = EventStatusEnum.adStatusOK;
        // Raised in turn: "Disk full" becomes "Disk full (seen)", cancelDisplay goes from false to
        // true, moreData from false to true, endStatus from OK to UnwantedEvent, fields from
        // "Name" to "new Name", and fieldStatus from OK to Cancel.
        control.Raise(sink => sink.Error(61, ref description, 0, "ADO", null, 0, ref cancelDisplay));
        control.Raise(sink => sink.EndOfRecordset(ref moreData, ref endStatus, null));
        control.Raise(sink => sink.WillChangeField(1, ref fields, ref fieldStatus, null));

        Assert.Equal("Disk full (seen)", description);
        Assert.True(cancelDisplay);
        Assert.True(moreData);
        Assert.Equal(EventStatusEnum.adStatusUnwantedEvent, endStatus);
        Assert.Equal("new Name", fields);
        Assert.Equal(EventStatusEnum.adStatusCancel, fieldStatus);
    }

    [Fact]
    public void EachSink_ForwardsOnlyItsOwnEvent() {
        events.WillMove += WillMove("a", EventStatusEnum.adStatusCancel);
        events.MoveComplete += (EventReasonEnum reason, Error error, out EventStatusEnum answer, Recordset rs) => {
            calls.Add("moved");
            answer = EventStatusEnum.adStatusOK;
        };

        // The status starts at ErrorsOccurred. Only the MoveComplete handler answers, setting OK.
        // The WillMove handler's Cancel never applies, and the list holds just "moved".
        EventStatusEnum status = EventStatusEnum.adStatusErrorsOccurred;
        control.Raise(sink => sink.MoveComplete(EventReasonEnum.adRsnMove, null, ref status, null));

        Assert.Equal(new[] { "moved" }, calls);
        Assert.Equal(EventStatusEnum.adStatusOK, status);
    }
}
