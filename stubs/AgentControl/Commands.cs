// Stand-in for the Agent server's voice commands (see AgentCtl.cs): they are kept in the order
// added and offered in the character's popup menu, in place of the speech recogniser.
namespace AgentControl
{
    using System;
    using System.Collections;
    using System.Collections.Generic;
    using AgentObjects;

    public class Commands : IAgentCtlCommandsEx
    {
        public List<Command> All { get; } = new List<Command>();

        public string Voice { get; set; }
        public string VoiceCaption { get; set; }

        public IAgentCtlCommand Add(string Name, object Caption, object Voice, object Enabled, object Visible)
        {
            // Voice is stored but never matched against speech, unlike Agent, where it is what the
            // recogniser listens for; here a command can only be raised from the popup menu.
            Command command = new Command { Name = Name, Caption = Convert.ToString(Caption), Voice = Convert.ToString(Voice), Enabled = Convert.ToBoolean(Enabled), Visible = Convert.ToBoolean(Visible) };
            All.Add(command);
            return command;
        }

        public void RemoveAll() => All.Clear();

        public IAgentCtlCommandEx this[string Name] => throw new NotSupportedException();
        public IAgentCtlCommandEx Command(string Name) => throw new NotSupportedException();
        public int Count => throw new NotSupportedException();
        public string Caption { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool Visible { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public IEnumerator GetEnumerator() => throw new NotSupportedException();
        public IAgentCtlCommand Insert(string Name, string RefName, object Before, object Caption, object Voice, object Enabled, object Visible) => throw new NotSupportedException();
        public void Remove(string Name) => throw new NotSupportedException();
        public string DefaultCommand { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public int HelpContextID { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public string FontName { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public int FontSize { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public bool GlobalVoiceCommandsEnabled { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
    }

    public class Command : IAgentCtlCommand
    {
        public string Name { get; set; }
        public string Caption { get; set; }
        public string Voice { get; set; }
        public bool Enabled { get; set; }
        public bool Visible { get; set; }
        public int Confidence { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
        public string ConfidenceText { get => throw new NotSupportedException(); set => throw new NotSupportedException(); }
    }

    public class UserInput : IAgentCtlUserInput
    {
        public UserInput(string name)
        {
            Name = name;
        }

        public string Name { get; }
    }
}
