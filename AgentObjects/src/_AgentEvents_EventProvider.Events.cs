/*
 * Routes the explicit _AgentEvents_Event accessors to the provider's add_ and remove_ methods, so
 * subscribing advises a new sink on the shared connection point and unsubscribing unadvises the
 * first equal handler.
 */
namespace AgentObjects
{
    /// <summary>
    /// The _AgentEvents_Event events, each handed on to its add and remove method.
    /// </summary>
    internal sealed partial class _AgentEvents_EventProvider
    {
        event _AgentEvents_ActivateInputEventHandler _AgentEvents_Event.ActivateInput { add { add_ActivateInput(value); } remove { remove_ActivateInput(value); } }
        event _AgentEvents_ClickEventHandler _AgentEvents_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }
        event _AgentEvents_DblClickEventHandler _AgentEvents_Event.DblClick { add { add_DblClick(value); } remove { remove_DblClick(value); } }
        /// <summary>
        /// Removing a handler that was never added does nothing, because remove_Command finds no
        /// matching entry.
        /// </summary>
        event _AgentEvents_CommandEventHandler _AgentEvents_Event.Command { add { add_Command(value); } remove { remove_Command(value); } }
    }
}
