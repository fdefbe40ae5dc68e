/*
 * Declares the collection of characters that IAgentCtl.Characters returns. It is a COM-imported
 * interface, so every member call goes to the COM object through the runtime. A caller first loads
 * a character by ID and file, then gets it back by that ID through the indexer or Character.
 * AxAgentTests follows this path: it loads Merlin, then asks for it by ID before raising events on
 * it.
 */
namespace AgentObjects
{
    using System;
    using System.ComponentModel;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Diagnostics.CodeAnalysis;

    /// <summary>
    /// Dual collection interface with the same rules as IAgentCtlCharacterEx: the order of
    /// declarations fixes the vtable slots, and the GUID is the IID.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("F5BE8BE8-7DE6-11D0-91FE-00C04FD701A5")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    public interface IAgentCtlCharacters : System.Collections.IEnumerable
    {
        
        /// <summary>
        /// DispId 0 makes the indexer the default member, so late-bound callers can write
        /// Characters(id). It returns the same interface type as Character, which takes the next
        /// slot under DispId 3.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        AgentObjects.IAgentCtlCharacterEx this[[System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string CharacterID]
        {
            [System.Runtime.InteropServices.DispIdAttribute(0)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// The vtable slot comes from where a member is declared, not from its DispId. Character is
        /// second here although its DispId is 3. Moving it would change which native method
        /// early-bound calls reach, while late-bound calls would still go to DispId 3.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlCharacterEx Character([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string CharacterID);
        
        /// <summary>
        /// DispId -4 marks the COM enumerator. The custom marshaler wraps the native enumerator in
        /// an IEnumerator, so foreach over the collection yields each character as an object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(1)))]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// Unload and Load have DispIds 2 and 1 but come last in the vtable, and their order
        /// relative to each other must stay as declared.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Unload([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string CharacterID);
        
        /// <summary>
        /// LoadKey is an optional VARIANT and can be left out. The returned request object is not
        /// used by AxAgentTests, which only needs Load to have run before it calls
        /// Character("Merlin").
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        AgentObjects.IAgentCtlRequest Load([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string CharacterID, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object LoadKey);
    }
}
