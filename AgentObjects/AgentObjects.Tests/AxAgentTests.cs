using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using AgentObjects;
using AxAgentObjects;
using Xunit;

/// <summary>
/// AxAgent as Form1's designer sets it up: the control object comes from its ProgId, and the
/// control's events reach AxAgent's events through the interop's event provider and sinks.
/// </summary>
public class AxAgentTests
{
    /// <summary>
    /// Every sink hears every event and drops those it has no handler for; a sink that failed
    /// would only be reported on standard error, as a COM server reports a failed call.
    /// </summary>
    [Fact]
    public void ControlEventsArriveWithTheirArguments()
    {
        AxAgent agent = new AxAgent();
        ((ISupportInitialize)agent).BeginInit();
        ((ISupportInitialize)agent).EndInit();
        agent.Characters.Load("Merlin", "merlin.acs");
        var merlin = (AgentControl.Character)agent.Characters.Character("Merlin");
        var heard = new List<string>();
        agent.ClickEvent += (sender, e) => heard.Add("click " + e.button);
        agent.DblClick += (sender, e) => heard.Add("double click");
        agent.Command += (sender, e) => heard.Add("command " + ((IAgentCtlUserInput)e.userInput).Name);
        TextWriter console = Console.Error, errors = new StringWriter();
        Console.SetError(errors);
        try
        {
            merlin.RaiseClick(1);
            merlin.RaiseClick(2);
            merlin.RaiseDblClick();
            merlin.RaiseCommand("hello");
        }
        finally
        {
            Console.SetError(console);
        }
        Assert.Equal(new[] { "click 1", "click 2", "double click", "command hello" }, heard);
        Assert.Equal("", errors.ToString());
    }
}
