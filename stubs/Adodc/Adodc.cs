// Stand-in for the ADO Data Control, a COM control this machine cannot host. It is a connection
// point container with one connection point, for the DAdodcEvents IID: it keeps the advised sinks
// by cookie and raises the control's events on each of them.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using MSAdodcLib;

namespace AdodcStub {
    public class Adodc : IConnectionPointContainer, IConnectionPoint {
        // CONNECT_E_NOCONNECTION: no such connection point, or no such cookie.
        private const int NoConnection = unchecked((int)0x80040200);

        private readonly Dictionary<int, DAdodcEvents> sinks = new Dictionary<int, DAdodcEvents>();
        private int lastCookie;

        /// <summary>How many sinks are advised now.</summary>
        public int AdvisedCount {
            get { return sinks.Count; }
        }

        /// <summary>Raises one event on every advised sink, in the order they were advised.</summary>
        public void Raise(Action<DAdodcEvents> raiseEvent) {
            foreach (DAdodcEvents sink in new List<DAdodcEvents>(sinks.Values)) {
                raiseEvent(sink);
            }
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) {
            if (riid != typeof(DAdodcEvents).GUID) {
                throw new COMException("No connection point for " + riid, NoConnection);
            }
            ppCP = this;
        }

        public void Advise(object pUnkSink, out int pdwCookie) {
            pdwCookie = ++lastCookie;
            sinks.Add(pdwCookie, (DAdodcEvents)pUnkSink);
        }

        public void Unadvise(int dwCookie) {
            if (!sinks.Remove(dwCookie)) {
                throw new COMException("No sink with cookie " + dwCookie, NoConnection);
            }
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) {
            throw new NotSupportedException();
        }

        public void GetConnectionInterface(out Guid pIID) {
            throw new NotSupportedException();
        }

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) {
            throw new NotSupportedException();
        }

        public void EnumConnections(out IEnumConnections ppEnum) {
            throw new NotSupportedException();
        }
    }
}
