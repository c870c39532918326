// Does the runtime's part for a COM event interface: finds the provider that ComEventInterface
// names, creates it on the (stand-in) ADO Data Control, and adds and removes handlers through it.
using System;
using System.Runtime.InteropServices;
using ADODB;
using AdodcStub;
using MSAdodcLib;

static class Program {
    static void Main() {
        Adodc control = new Adodc();
        ComEventInterfaceAttribute info = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(DAdodcEvents_Event), typeof(ComEventInterfaceAttribute));
        DAdodcEvents_Event events = (DAdodcEvents_Event)Activator.CreateInstance(info.EventProvider, control);

        DAdodcEvents_WillMoveEventHandler first = (EventReasonEnum reason, out EventStatusEnum status, Recordset rs) => {
            Console.WriteLine("first handler: WillMove " + reason);
            status = EventStatusEnum.adStatusOK;
        };
        DAdodcEvents_WillMoveEventHandler second = (EventReasonEnum reason, out EventStatusEnum status, Recordset rs) => {
            Console.WriteLine("second handler: WillMove " + reason + ", cancels it");
            status = EventStatusEnum.adStatusCancel;
        };
        events.WillMove += first;
        events.WillMove += second;
        Console.WriteLine("sinks advised: " + control.AdvisedCount);

        EventStatusEnum adStatus = EventStatusEnum.adStatusOK;
        control.Raise(sink => sink.WillMove(EventReasonEnum.adRsnMove, ref adStatus, null));
        Console.WriteLine("status back at the control: " + adStatus);

        // The last removal would call Marshal.ReleaseComObject, which takes only a real COM object.
        events.WillMove -= second;
        Console.WriteLine("after removing the second handler, sinks advised: " + control.AdvisedCount);
        control.Raise(sink => sink.WillMove(EventReasonEnum.adRsnMove, ref adStatus, null));
        Console.WriteLine("status back at the control: " + adStatus);

        ((IDisposable)events).Dispose();
        Console.WriteLine("after Dispose, sinks advised: " + control.AdvisedCount);
    }
}
