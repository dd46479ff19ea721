/*
 * Declares managed wrappers for COM classes, so that managed code can create the client's command
 * and dialog objects and call them through the runtime's COM interop layer. Constructing one of
 * these classes activates the CLSID given in its Guid attribute. Every declared member is an
 * extern InternalCall stub, so calls to Initialize, Update, Execute and, where present, OnOK,
 * OnCancel and OnInitDialog go to the native object and no managed body runs. The two dialog
 * classes expose only Show and name their own event source interfaces. The delegates and
 * dispatch-only interfaces at the end describe the check-in and checked-out-info dialog callbacks,
 * each taking one IDispatch argument. No class here holds fields, so all state lives in the COM
 * objects.
 */
namespace IMANEXTLib {
	using System.Runtime.InteropServices;
	
	
    /// <summary>
    /// Writing new on this class makes the runtime ask COM for the CLSID in the Guid attribute, so
    /// that value must match the registered class exactly; if it is not registered, construction
    /// throws a COMException. TypeLibType 2 marks the coclass as creatable. ClassInterface 0 (None)
    /// means no extra class interface is generated. ComSourceInterfaces names the outgoing
    /// interface that the runtime connects to when handlers are attached through
    /// _ICommandEvents_Event, and the two trailing null characters end that attribute's list.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("978EAAD2-92E2-11D3-80D7-00C04F610E2C")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ICommandEvents\0\0")]
    public class SendDocUrlLinkCmdClass : ICommand, IMANEXTLib.SendDocUrlLinkCmd, IMANEXTLib._ICommandEvents_Event, IMANEXTLib.ICommand2, IMANEXTLib.ICommandCPSink {

        /// <summary>
        /// DispId 15 passes the command its ContextItems collection as a COM interface pointer,
        /// because of MarshalAs Interface. InternalCall with extern means the interop layer
        /// supplies the body and forwards the call to the native object. A failing HRESULT comes
        /// back to managed code as an exception, since no PreserveSig is applied.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IMANEXTLib.ContextItems Context);

        /// <summary>
        /// Update is DispId 16 and returns nothing to managed code, so any state it changes stays
        /// inside the native object, and the caller learns of a failure only through an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void Update();

        /// <summary>
        /// Execute is DispId 17. The numbers 15, 16 and 17 are the same on every command class in
        /// this namespace, so a late-bound caller reaches the same member on any of them. Dispatch
        /// calls go by number, so renumbering one class would send those calls to a different
        /// member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void Execute();

        /// <summary>
        /// OnOK, OnCancel and OnInitDialog carry no DispId, and they appear only on the command
        /// classes that list ICommandCPSink. Each takes one object marshaled as an IDispatch
        /// pointer, so a managed argument reaches the native side through a COM callable wrapper
        /// that exposes IDispatch.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        /// <summary>
        /// OnCancel has the same one-argument IDispatch shape as OnOK and as
        /// _ICheckinDlgEvents.OnCancel further down, so a handler written for one signature fits
        /// the others.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        /// <summary>
        /// OnInitDialog completes the trio that ICommandCPSink brings to this class; like the other
        /// two, it returns void, so any outcome stays with the native object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// This class has the same attributes and member set as the document-link command; only the
    /// CLSID and the SendFolderURLLinkCmd interface differ. Any change to the shared command shape
    /// has to be repeated in each class here, because none of them derives from another.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("978EAAE4-92E2-11D3-80D7-00C04F610E2C")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ICommandEvents\0\0")]
    public class SendFolderURLLinkCmdClass : ICommand, IMANEXTLib.SendFolderURLLinkCmd, IMANEXTLib._ICommandEvents_Event, IMANEXTLib.ICommand2, IMANEXTLib.ICommandCPSink {

        /// <summary>
        /// The same DispId 15 contract as the other commands: the ContextItems argument is marked
        /// In and is passed as an interface pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IMANEXTLib.ContextItems Context);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void Update();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void Execute();

        /// <summary>
        /// This callback is present because this class lists ICommandCPSink. The classes that leave
        /// that interface out, the unlock and view commands, have no OnOK, OnCancel or
        /// OnInitDialog.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// This command class exposes the generic SendLinkCmd interface beside the shared command and
    /// sink interfaces. Its CLSID is unrelated to the two URL-link commands above, so each class
    /// has to keep its own Guid value.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("F2833673-2410-41FC-A76C-EBFFA874F9D2")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ICommandEvents\0\0")]
    public class SendLinkCmdClass : ICommand, IMANEXTLib.SendLinkCmd, IMANEXTLib._ICommandEvents_Event, IMANEXTLib.ICommand2, IMANEXTLib.ICommandCPSink {

        /// <summary>
        /// Initialize uses DispId 15, as on the other commands, so late-bound code that calls it by
        /// number works on this class without change.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IMANEXTLib.ContextItems Context);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void Update();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void Execute();

        /// <summary>
        /// OnOK takes its argument as IDispatch, so the native side can call back into it only
        /// through late binding.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// This class wraps the web-view command with the full command shape, and it lists
    /// ICommandCPSink, so it has the OnOK, OnCancel and OnInitDialog callbacks as well as the three
    /// DispId members.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("50A7AD70-1C74-41AD-815F-18064773FC56")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ICommandEvents\0\0")]
    public class ShowWebViewCmdClass : ICommand, IMANEXTLib.ShowWebViewCmd, IMANEXTLib._ICommandEvents_Event, IMANEXTLib.ICommand2, IMANEXTLib.ICommandCPSink {

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IMANEXTLib.ContextItems Context);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void Update();

        /// <summary>
        /// Execute is DispId 17 here too. Because the extern stub has no managed body, any override
        /// in a subclass would change only what managed code calls, not what COM clients reach.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void Execute();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// This class wraps the subclass lookup command. Its CLSID shares its trailing groups with the
    /// type-lookup command further down, but activation uses each full Guid on its own, so editing
    /// either value breaks only that class.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C985EC32-7A82-11D2-A6E4-0060083A942D")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ICommandEvents\0\0")]
    public class SubClassLookupCmdClass : ICommand, IMANEXTLib.SubClassLookupCmd, IMANEXTLib._ICommandEvents_Event, IMANEXTLib.ICommand2, IMANEXTLib.ICommandCPSink {

        /// <summary>
        /// Initialize (DispId 15) takes the same ContextItems interface as the other commands.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IMANEXTLib.ContextItems Context);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void Update();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void Execute();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// This class wraps the synchronize command. It has its own CLSID, separate from the
    /// synchronize dialog class that follows, so creating the command does not by itself create a
    /// dialog object through this wrapper.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C86A9758-0499-11D3-AD2A-00C04F6803D0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ICommandEvents\0\0")]
    public class SynchronizeCmdClass : ICommand, IMANEXTLib.SynchronizeCmd, IMANEXTLib._ICommandEvents_Event, IMANEXTLib.ICommand2, IMANEXTLib.ICommandCPSink {

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IMANEXTLib.ContextItems Context);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void Update();

        /// <summary>
        /// Execute is DispId 17 and takes no arguments, so everything it needs must already be
        /// inside the native object when it is called.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void Execute();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// Unlike the command classes, this dialog class names _ISynchronizeDlgEvents as its event
    /// source and also lists INRTHelp. Handlers attached through _ISynchronizeDlgEvents_Event
    /// connect to that interface, not to _ICommandEvents.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C86A9757-0499-11D3-AD2A-00C04F6803D0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ISynchronizeDlgEvents\0\0")]
    public class SynchronizeDlgClass : ISynchronizeDlg, IMANEXTLib.SynchronizeDlg, IMANEXTLib._ISynchronizeDlgEvents_Event, IMANEXTLib.INRTHelp {

        /// <summary>
        /// Show is DispId 1 and passes ParentWindow by value as a 32-bit integer, so a managed
        /// window handle has to be converted to int before the call. This is the only member the
        /// class declares itself.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern void Show([System.Runtime.InteropServices.InAttribute()] int ParentWindow);
    }

    /// <summary>
    /// This class wraps the type lookup command, with the same five-interface list and the same
    /// DispId layout as the subclass lookup command above.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C985EC34-7A82-11D2-A6E4-0060083A942D")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ICommandEvents\0\0")]
    public class TypeLookupCmdClass : ICommand, IMANEXTLib.TypeLookupCmd, IMANEXTLib._ICommandEvents_Event, IMANEXTLib.ICommand2, IMANEXTLib.ICommandCPSink {

        /// <summary>
        /// Initialize (DispId 15) receives the context; its MarshalAs Interface attribute makes the
        /// interop layer pass a typed interface pointer rather than IDispatch.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IMANEXTLib.ContextItems Context);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void Update();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void Execute();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// This command lists only ICommand, UnlockCmd, the event interface and ICommand2, without
    /// ICommandCPSink. For that reason it declares just Initialize, Update and Execute, and code
    /// that expects OnOK on every command will not compile against this class.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("CB019562-4D9C-11D2-A6E0-0060083A942D")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ICommandEvents\0\0")]
    public class UnlockCmdClass : ICommand, IMANEXTLib.UnlockCmd, IMANEXTLib._ICommandEvents_Event, IMANEXTLib.ICommand2 {

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IMANEXTLib.ContextItems Context);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void Update();

        /// <summary>
        /// Execute is DispId 17, the last of the three members this class declares.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void Execute();
    }

    /// <summary>
    /// This class wraps the user selection command. It carries ICommandCPSink again, so it gets the
    /// three dialog callbacks as well as the DispId 15 to 17 members.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("1CB4BA40-53EE-11D2-A6E2-0060083A942D")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ICommandEvents\0\0")]
    public class UserSelectionCmdClass : ICommand, IMANEXTLib.UserSelectionCmd, IMANEXTLib._ICommandEvents_Event, IMANEXTLib.ICommand2, IMANEXTLib.ICommandCPSink {

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IMANEXTLib.ContextItems Context);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void Update();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void Execute();

        /// <summary>
        /// OnOK follows the same IDispatch argument rule as the other sink callbacks.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// This class wraps the access-security command with the full command shape. Its paired dialog
    /// class below has a CLSID that differs from this one only in its first group, so the two must
    /// not be swapped.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("5AECD6FC-7FE5-11D2-A6E4-0060083A942D")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ICommandEvents\0\0")]
    public class UsrGrpSecurityCmdClass : ICommand, IMANEXTLib.UsrGrpSecurityCmd, IMANEXTLib._ICommandEvents_Event, IMANEXTLib.ICommand2, IMANEXTLib.ICommandCPSink {

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IMANEXTLib.ContextItems Context);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void Update();

        /// <summary>
        /// Execute is DispId 17. Like every member here, a native failure appears in managed code
        /// as an exception and not as a return code.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void Execute();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// This dialog class names _IUsrGrpSecurityDlgEvents as its event source and lists INRTHelp,
    /// matching the pattern of the synchronize dialog. It therefore exposes no Initialize, Update
    /// or Execute, only Show.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("5AECD6FA-7FE5-11D2-A6E4-0060083A942D")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._IUsrGrpSecurityDlgEvents\0\0")]
    public class UsrGrpSecurityDlgClass : IUsrGrpSecurityDlg, IMANEXTLib.UsrGrpSecurityDlg, IMANEXTLib._IUsrGrpSecurityDlgEvents_Event, IMANEXTLib.INRTHelp {

        /// <summary>
        /// Show is DispId 1 with the parent window passed as an int, the same call shape as the
        /// synchronize dialog's Show.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern void Show([System.Runtime.InteropServices.InAttribute()] int ParentWindow);
    }

    /// <summary>
    /// This class wraps the versions command with the full command shape, including ICommandCPSink
    /// and its three callbacks.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("5AECD700-7FE5-11D2-A6E4-0060083A942D")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ICommandEvents\0\0")]
    public class VersionsCmdClass : ICommand, IMANEXTLib.VersionsCmd, IMANEXTLib._ICommandEvents_Event, IMANEXTLib.ICommand2, IMANEXTLib.ICommandCPSink {

        /// <summary>
        /// DispId 15. The context is marked In, so the interop layer does not marshal changes to
        /// the reference back to the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IMANEXTLib.ContextItems Context);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void Update();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void Execute();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// Like the unlock command, this view command omits ICommandCPSink and declares only the three
    /// DispId members. Its event source is still _ICommandEvents, so it can raise events even
    /// though it has no sink callbacks.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("7B41CDBA-4F1F-11D2-A6E1-0060083A942D")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("IMANEXTLib._ICommandEvents\0\0")]
    public class ViewCmdClass : ICommand, IMANEXTLib.ViewCmd, IMANEXTLib._ICommandEvents_Event, IMANEXTLib.ICommand2 {

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void Initialize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] IMANEXTLib.ContextItems Context);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void Update();

        /// <summary>
        /// Execute is DispId 17 and is the last member of the last coclass wrapper in the
        /// namespace.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void Execute();
    }

    /// <summary>
    /// ComVisible false keeps this delegate type from being exposed to COM. Its single
    /// IDispatch-marshaled argument and void return match _ICheckinDlgEvents.OnInitDialog, so a
    /// method written for one can be used as the other.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ICheckinDlgEvents_OnInitDialogEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

    /// <summary>
    /// This delegate has the same signature as _ICheckinDlgEvents.OnOK. It is declared in a
    /// different order from the interface members, which has no effect, because dispatch goes by
    /// DispId and not by declaration order.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ICheckinDlgEvents_OnOKEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

    /// <summary>
    /// This delegate matches _ICheckinDlgEvents.OnCancel and, like its two siblings, is not visible
    /// to COM.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ICheckinDlgEvents_OnCancelEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

    /// <summary>
    /// TypeLibType 4096 marks this interface as dispatchable, and InterfaceType 2 makes it
    /// dispatch-only. Calls on it therefore go through IDispatch::Invoke using the DispIds 1, 2 and
    /// 3 below, and it has no vtable slots to keep in order.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("740C51BF-4837-11D2-A6DD-0060083A942D")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4096)))]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(((short)(2)))]
    public interface _ICheckinDlgEvents {
        /// <summary>
        /// DispId 1 identifies OnOK when the native dialog invokes it. Changing the number would
        /// route that invocation to a different handler or to none.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void OnOK([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        /// <summary>
        /// OnCancel is DispId 2 and carries the same single IDispatch argument as OnOK.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void OnCancel([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        /// <summary>
        /// OnInitDialog is DispId 3. Its argument arrives as an IDispatch-backed object, so managed
        /// code can reach its members only through late binding unless it casts to a known
        /// interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void OnInitDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// This delegate is the checked-out-info counterpart of the check-in OnInitDialog delegate,
    /// with an identical signature and its own type name.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ICheckedoutInfoDlgEvents_OnInitDialogEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

    /// <summary>
    /// This delegate matches _ICheckedoutInfoDlgEvents.OnOK: one IDispatch argument and no return
    /// value.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ICheckedoutInfoDlgEvents_OnOKEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

    /// <summary>
    /// This delegate matches _ICheckedoutInfoDlgEvents.OnCancel and is hidden from COM by
    /// ComVisible false.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _ICheckedoutInfoDlgEvents_OnCancelEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

    /// <summary>
    /// This interface has the same dispatch-only layout and the same DispId numbering as
    /// _ICheckinDlgEvents but its own IID, so a sink has to be registered against this Guid to
    /// receive checked-out-info events.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("714A4B92-1849-11D3-AD2D-00C04F6803D0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4096)))]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(((short)(2)))]
    public interface _ICheckedoutInfoDlgEvents {
        /// <summary>
        /// DispId 1, OnOK, is numbered the same as in the check-in events interface, so one handler
        /// method can serve both if it is attached to each.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void OnOK([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        /// <summary>
        /// OnCancel is DispId 2 and has the same argument marshaling as OnOK.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void OnCancel([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);

        /// <summary>
        /// OnInitDialog is DispId 3, the last dispatch member declared in the namespace.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void OnInitDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pMyInterface);
    }
}
