/*
 * Declares a COM-imported class whose members have no managed bodies. The runtime forwards
 * property reads and method calls to the COM object identified by the Guid. It wires the declared
 * events to the _AgentEvents source interface named in ComSourceInterfaces. Callers reach
 * character and property-sheet objects through the two getters. They may pass or omit x and y for
 * ShowDefaultCharacterProperties, since both are optional variants.
 */
namespace AgentObjects {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    ///Agent control object; its events are sourced from the _AgentEvents
    /// interface.
    ///</summary>
    [ComImport()]
    [Guid("D45FD31B-5C6E-11D1-9EC1-00C04FD7081F")]
    [TypeLibType(((short)(2)))]
    [ComSourceInterfaces("AgentObjects._AgentEvents\0\0")]
    [ClassInterface(((short)(0)))]
    public class AgentClass : IAgentCtlEx, Agent, _AgentEvents_Event {

        /// <summary>
        ///Characters property
        ///</summary>
        public virtual extern IAgentCtlCharacters Characters { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        ///PropertySheet property
        ///</summary>
        public virtual extern IAgentCtlPropertySheet PropertySheet { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// Adding or removing handlers on these extern events is done by the runtime's COM event
        /// support, which connects a sink to the _AgentEvents source interface. No code in this
        /// class raises them.
        /// </summary>
        public virtual extern event _AgentEvents_ActivateInputEventHandler ActivateInput;

        public virtual extern event _AgentEvents_ClickEventHandler Click;

        public virtual extern event _AgentEvents_DblClickEventHandler DblClick;

        public virtual extern event _AgentEvents_CommandEventHandler Command;

        /// <summary>
        ///ShowDefaultCharacterProperties method
        ///</summary>
        /// <param name="x">Type: VARIANT</param>
        /// <param name="y">Type: VARIANT</param>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(20)]
        public virtual extern void ShowDefaultCharacterProperties([In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object x, [In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object y);
    }
}
