// Stand-in for the Agent control and server: a Windows COM/ActiveX host that animates the
// character, speaks through a text-to-speech engine and listens for voice commands. It cannot be
// had here, so this plain replacement lets the program run: CreateObject("Agent.Control.2") finds
// this class by its ProgId.
namespace AgentControl
{
    using System;
    using System.Collections.Generic;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;
    using AgentObjects;

    [ProgId("Agent.Control.2")]
    public class AgentCtl : IAgentCtlEx, IConnectionPointContainer
    {
        private readonly Characters characters;
        private readonly PropertySheet propertySheet = new PropertySheet();
        private readonly EventsConnectionPoint events = new EventsConnectionPoint();

        public AgentCtl()
        {
            characters = new Characters(events);
        }

        public IAgentCtlCharacters Characters => characters;

        public IAgentCtlPropertySheet PropertySheet => propertySheet;

        public void ShowDefaultCharacterProperties(object x, object y) => throw new NotSupportedException();

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotSupportedException();

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(_AgentEvents).GUID)
                throw new COMException("No connection point for " + riid, unchecked((int)0x80040200));
            ppCP = events;
        }
    }

    /// <summary>
    /// The connection point of the _AgentEvents interface: it keeps the advised sinks by cookie
    /// and calls each of them when an event is raised.
    /// </summary>
    public class EventsConnectionPoint : IConnectionPoint
    {
        private readonly Dictionary<int, _AgentEvents> sinks = new Dictionary<int, _AgentEvents>();
        private int lastCookie;

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = ++lastCookie;
            sinks.Add(pdwCookie, (_AgentEvents)pUnkSink);
        }

        public void Unadvise(int dwCookie) => sinks.Remove(dwCookie);

        /// <summary>
        /// A sink that throws only hands a failed result back to a COM server, so the exception
        /// is printed to standard error and the other sinks are still called.
        /// </summary>
        public void Raise(Action<_AgentEvents> call)
        {
            foreach (_AgentEvents sink in new List<_AgentEvents>(sinks.Values))
            {
                try
                {
                    call(sink);
                }
                catch (Exception ex)
                {
                    Console.Error.WriteLine(ex);
                }
            }
        }

        public void GetConnectionInterface(out Guid pIID) => throw new NotSupportedException();

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => throw new NotSupportedException();

        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotSupportedException();
    }

    /// <summary>
    /// The property sheet: a plain window, shown and hidden through Visible.
    /// </summary>
    public class PropertySheet : IAgentCtlPropertySheet
    {
        private readonly Form window = new Form { Text = "Agent Property Sheet" };

        /// <summary>A person closing the sheet hides it, so that it can be shown again.</summary>
        public PropertySheet()
        {
            window.FormClosing += (sender, e) =>
            {
                if (e.CloseReason != CloseReason.UserClosing)
                    return;
                e.Cancel = true;
                window.Hide();
            };
        }

        public bool Visible { get => window.Visible; set => window.Visible = value; }

        public short Left => throw new NotSupportedException();
        public short Top => throw new NotSupportedException();
        public short Height => throw new NotSupportedException();
        public short Width => throw new NotSupportedException();
        public string Page { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
    }
}
