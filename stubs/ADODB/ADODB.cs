// Stand-in for ADODB, the ActiveX Data Objects type library, which no registry serves. It holds
// only what the ADO Data Control's events name: the reason and status enums, Recordset and Error.
namespace ADODB {
    public enum EventReasonEnum {
        adRsnMove = 10,
    }

    public enum EventStatusEnum {
        adStatusOK = 1,
        adStatusErrorsOccurred = 2,
        adStatusCancel = 4,
        adStatusUnwantedEvent = 5,
    }

    public interface Recordset {
    }

    public interface Error {
    }
}
