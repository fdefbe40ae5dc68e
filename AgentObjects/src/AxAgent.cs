namespace AxAgentObjects
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;
    using AgentObjects;
    using Microsoft.VisualBasic;

    /// <summary>
    /// Windows Forms wrapper of the Agent control. The control object comes from
    /// CreateObject("Agent.Control.2") at EndInit; its events arrive through
    /// _AgentEvents_EventProvider and are raised here with their event objects.
    /// </summary>
    public class AxAgent : Control, ISupportInitialize
    {
        private IAgentCtlEx ocx;

        public event EventHandler<_AgentEvents_ActivateInputEvent> ActivateInput;
        public event EventHandler<_AgentEvents_ClickEvent> ClickEvent;
        public event EventHandler<_AgentEvents_DblClickEvent> DblClick;
        public event EventHandler<_AgentEvents_CommandEvent> Command;

        /// <summary>
        /// The control's saved state from the form's resources; Nothing when there is none.
        /// </summary>
        public AxHost.State OcxState { get; set; }

        public IAgentCtlCharacters Characters => ocx.Characters;

        public IAgentCtlPropertySheet PropertySheet => ocx.PropertySheet;

        public void BeginInit()
        {
        }

        public void EndInit()
        {
            ocx = (IAgentCtlEx)Interaction.CreateObject("Agent.Control.2");
            _AgentEvents_Event events = new _AgentEvents_EventProvider(ocx);
            events.ActivateInput += id => ActivateInput?.Invoke(this, new _AgentEvents_ActivateInputEvent());
            events.Click += (id, button, shift, x, y) => ClickEvent?.Invoke(this, new _AgentEvents_ClickEvent(button));
            events.DblClick += (id, button, shift, x, y) => DblClick?.Invoke(this, new _AgentEvents_DblClickEvent());
            events.Command += userInput => Command?.Invoke(this, new _AgentEvents_CommandEvent(userInput));
        }
    }

    public class _AgentEvents_ActivateInputEvent
    {
    }

    public class _AgentEvents_ClickEvent
    {
        public short button;

        public _AgentEvents_ClickEvent(short button)
        {
            this.button = button;
        }
    }

    public class _AgentEvents_DblClickEvent
    {
    }

    public class _AgentEvents_CommandEvent
    {
        public object userInput;

        public _AgentEvents_CommandEvent(object userInput)
        {
            this.userInput = userInput;
        }
    }
}
