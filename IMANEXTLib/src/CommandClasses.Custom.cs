/*
 * Declares runtime-callable wrapper classes for COM command objects. Each class has its own CLSID,
 * its own interface, and the same shared interfaces and six methods. No method has a managed body:
 * constructing a class activates the registered COM object, and the CLR forwards each call across
 * interop, so all behaviour and state live in the COM server. Initialize takes a ContextItems
 * interface pointer, Update and Execute take nothing, and the three dialog callbacks each take an
 * object marshaled as IDispatch. Handlers added through _ICommandEvents_Event are connected by the
 * runtime to the COM connection point named in ComSourceInterfaces.
 */
namespace IMANEXTLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with this Guid makes constructing the class activate the COM class registered
    /// under that CLSID. If no such class is registered, construction throws a COMException.
    /// FCanCreate marks the coclass as creatable. ClassInterfaceType.None means no class interface
    /// is exposed, so callers reach the object only through the interfaces listed below. The
    /// ComSourceInterfaces string is a null-separated list ended by a double null, naming one event
    /// interface.
    /// </summary>
    [ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), ClassInterface(ClassInterfaceType.None), Guid("C985EC48-7A82-11D2-A6E4-0060083A942D"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class Custom10LookupCmdClass : ICommand, Custom10LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        /// <summary>
        /// Initialize has no body: InternalCall with MethodCodeType.Runtime tells the CLR to
        /// dispatch the call to the wrapped COM object. The [In] ContextItems argument is marshaled
        /// from caller to callee only, as an interface pointer. A failing HRESULT comes back as an
        /// exception, not a return code.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        /// <summary>
        /// The argument may be any object, but it crosses interop as an IDispatch pointer, so the
        /// COM side can reach it only by late binding through that interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        /// <summary>
        /// Execute carries dispatch identifier 17, which late-bound IDispatch callers use instead
        /// of the method name. Changing it would break those callers, even though early-bound
        /// vtable calls would still work.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(17)]
        public virtual extern void Execute();
        /// <summary>
        /// OnOK has no DispId on this class, unlike Initialize, Update and Execute. Its argument is
        /// marshaled the same way as OnCancel's, as an IDispatch pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        /// <summary>
        /// Update carries dispatch identifier 16. Across every class here, Initialize is 15, Update
        /// is 16 and Execute is 17, so a late-bound caller can use the same identifiers whichever
        /// class it holds.
        /// </summary>
        [DispId(16), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Update();
    }

    /// <summary>
    /// This class differs from the previous one only in its Guid and in implementing
    /// Custom11LookupCmd. The attribute order is different, which has no effect because attributes
    /// are unordered metadata.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), Guid("C985EC4A-7A82-11D2-A6E4-0060083A942D"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport]
    public class Custom11LookupCmdClass : ICommand, Custom11LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        /// <summary>
        /// As in every class here, Initialize passes the ContextItems reference in one direction
        /// only, and any error the COM object reports surfaces as an exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        /// <summary>
        /// The methods appear in a different order than in the previous class. This is harmless:
        /// with ClassInterfaceType.None, calls go through the implemented interfaces' vtables, not
        /// through the layout of this class.
        /// </summary>
        [DispId(17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Execute();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(16)]
        public virtual extern void Update();
    }

    /// <summary>
    /// The Guid selects which registered COM class is activated. The wrappers share everything
    /// else, so a Guid copied between classes would make two wrapper types create the same COM
    /// object.
    /// </summary>
    [ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("C985EC4C-7A82-11D2-A6E4-0060083A942D"), ClassInterface(ClassInterfaceType.None), ComImport]
    public class Custom12LookupCmdClass : ICommand, Custom12LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        /// <summary>
        /// Initialize forwards its ContextItems interface pointer unchanged to the COM object.
        /// </summary>
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [DispId(17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Execute();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        /// <summary>
        /// OnInitDialog receives its object as IDispatch, like OnOK and OnCancel. Any type
        /// information beyond IDispatch is unavailable to the COM side unless it queries for other
        /// interfaces.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        /// <summary>
        /// Update takes no arguments, so everything it needs must come from the COM object's own
        /// state.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(16)]
        public virtual extern void Update();
    }

    /// <summary>
    /// Activation here uses this class's own CLSID. Event handlers added through
    /// _ICommandEvents_Event on this wrapper are hooked to the connection point of the COM object
    /// that this class activated.
    /// </summary>
    [ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), Guid("C985EC36-7A82-11D2-A6E4-0060083A942D"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComImport]
    public class Custom1LookupCmdClass : ICommand, Custom1LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        /// <summary>
        /// Initialize is virtual and extern only to satisfy interop. Overriding it in a managed
        /// subclass of a ComImport class would replace the forwarding behaviour.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [DispId(17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Execute();
        /// <summary>
        /// In this class OnOK is declared before OnCancel. Declaration order is irrelevant to COM
        /// dispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [DispId(16), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Update();
    }

    /// <summary>
    /// Wrapper for the CLSID in this Guid, implementing Custom29LookupCmd alongside the shared
    /// interfaces. Instances are COM objects, and their lifetime is tied to the runtime-callable
    /// wrapper's references.
    /// </summary>
    [Guid("C985EC4E-7A82-11D2-A6E4-0060083A942D"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), ComImport]
    public class Custom29LookupCmdClass : ICommand, Custom29LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        /// <summary>
        /// Execute, DispId 17, goes to the COM object activated for this class's CLSID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(17)]
        public virtual extern void Execute();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(16)]
        public virtual extern void Update();
    }

    /// <summary>
    /// Same shape as the other wrappers, with its own Guid and Custom2LookupCmd interface.
    /// </summary>
    [Guid("C985EC38-7A82-11D2-A6E4-0060083A942D"), ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComImport]
    public class Custom2LookupCmdClass : ICommand, Custom2LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        /// <summary>
        /// A call to Execute blocks until the COM method returns or fails. Any failure is rethrown
        /// as a managed exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(17)]
        public virtual extern void Execute();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [DispId(16), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Update();
    }

    /// <summary>
    /// Wrapper implementing Custom30LookupCmd. Its members are declared in a different order from
    /// most classes, with no effect on binding.
    /// </summary>
    [Guid("C985EC50-7A82-11D2-A6E4-0060083A942D"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), ComImport]
    public class Custom30LookupCmdClass : ICommand, Custom30LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        /// <summary>
        /// Initialize's ContextItems parameter is marshaled as a COM interface, so a managed object
        /// passed here must be exposable as that interface.
        /// </summary>
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [DispId(17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Execute();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [DispId(16), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Update();
    }

    /// <summary>
    /// Wrapper implementing Custom3LookupCmd, with the same five interfaces in the same pattern as
    /// its siblings.
    /// </summary>
    [Guid("C985EC3A-7A82-11D2-A6E4-0060083A942D"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), ComImport]
    public class Custom3LookupCmdClass : ICommand, Custom3LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        /// <summary>
        /// Execute runs in the COM object. Its effects, if any, are visible only through that
        /// object or through events it raises on _ICommandEvents.
        /// </summary>
        [DispId(17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Execute();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [DispId(16), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Update();
    }

    /// <summary>
    /// Wrapper implementing Custom4LookupCmd. The class is marked creatable through FCanCreate,
    /// like every class in this namespace.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("C985EC3C-7A82-11D2-A6E4-0060083A942D"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), ComImport]
    public class Custom4LookupCmdClass : ICommand, Custom4LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        /// <summary>
        /// DispId 17, matching Execute in every other class.
        /// </summary>
        [DispId(17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Execute();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [DispId(16), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Update();
    }

    /// <summary>
    /// Wrapper implementing Custom5LookupCmd. It orders OnOK before OnCancel, as do Custom1,
    /// Custom6, Custom7 and Custom8.
    /// </summary>
    [Guid("C985EC3E-7A82-11D2-A6E4-0060083A942D"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), ComImport]
    public class Custom5LookupCmdClass : ICommand, Custom5LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [DispId(17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Execute();
        /// <summary>
        /// The IDispatch-marshaled argument is passed through to the COM object's OnOK.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(16)]
        public virtual extern void Update();
    }

    /// <summary>
    /// Wrapper implementing Custom6LookupCmd. Its attributes list ComImport before TypeLibType,
    /// which has no effect.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("C985EC40-7A82-11D2-A6E4-0060083A942D"), ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class Custom6LookupCmdClass : ICommand, Custom6LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        /// <summary>
        /// Execute, DispId 17, is forwarded to the COM object.
        /// </summary>
        [DispId(17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Execute();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(16)]
        public virtual extern void Update();
    }

    /// <summary>
    /// Wrapper implementing Custom7LookupCmd, identified solely by its Guid.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("C985EC42-7A82-11D2-A6E4-0060083A942D"), ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), ComImport]
    public class Custom7LookupCmdClass : ICommand, Custom7LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(17)]
        public virtual extern void Execute();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        /// <summary>
        /// OnCancel's argument is marshaled as IDispatch, the same as the other dialog callbacks.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [DispId(16), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Update();
    }

    /// <summary>
    /// Wrapper implementing Custom8LookupCmd, the last of the classes sharing this pattern.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("C985EC44-7A82-11D2-A6E4-0060083A942D"), ComSourceInterfaces("IMANEXTLib._ICommandEvents\x0000\x0000"), ComImport]
    public class Custom8LookupCmdClass : ICommand, Custom8LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [DispId(17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Execute();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        /// <summary>
        /// OnInitDialog passes its IDispatch-marshaled object to the COM object. Errors reported by
        /// the COM side surface as exceptions.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        /// <summary>
        /// Update is DispId 16, the same as in every class above.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(16)]
        public virtual extern void Update();
    }
}
