#pragma warning disable 1591

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid is the class ID that new passes to COM creation, and FCanCreate marks the class as
    /// creatable. ClassInterfaceType.None means no extra class interface is generated, so callers
    /// reach members only through the listed interfaces. The ComSourceInterfaces string is a
    /// null-separated list ending in a double null; it names _ICommandEvents as the event source
    /// that _ICommandEvents_Event exposes as .NET events.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("65EC5E4F-870F-11D3-80D3-00C04F610E2C")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("IMANEXTLib._ICommandEvents\0\0")]
    [ComImport]
    public class LocalUserLookupCmdClass : ICommand, LocalUserLookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        /// <summary>
        /// The context arrives as a COM interface pointer ([In], Interface marshalling). Dispatch
        /// ID 15 here must match the type library, and every command class in the file uses the
        /// same ID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void Update();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void Execute();
        /// <summary>
        /// These three callbacks carry no dispatch ID and take their argument as an IDispatch
        /// pointer. Only the classes that list ICommandCPSink declare them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Raises the same _ICommandEvents as the login and lookup commands, but it does not implement
    /// ICommandCPSink, so it has no OnOK, OnCancel or OnInitDialog members.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("IMANEXTLib._ICommandEvents\0\0")]
    [Guid("A2FDCBFF-3DB2-11D5-813B-00C04F610E2C")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class LogRuleEventsCmdClass : ICommand, LogRuleEventsCmd, _ICommandEvents_Event, ICommand2
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void Update();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void Execute();
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Same shape as LocalUserLookupCmdClass: the three command members plus the ICommandCPSink
    /// dialog callbacks, with events from _ICommandEvents.
    /// </summary>
    [ComSourceInterfaces("IMANEXTLib._ICommandEvents\0\0")]
    [Guid("15F34276-3CEE-11D2-A6D8-0060083A942D")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class LoginCmdClass : ICommand, LoginCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void Update();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void Execute();

        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// A dialog rather than a command: its events come from _ILoginDlgEvents instead of
    /// _ICommandEvents, and it also implements INRTHelp.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("IMANEXTLib._ILoginDlgEvents\0\0")]
    [Guid("43DF9FAC-2D73-11D2-ACDE-00A0C970F49D")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class LoginDlgClass : ILoginDlg, LoginDlg, _ILoginDlgEvents_Event, INRTHelp
    {
        /// <summary>
        /// The parent window handle is passed as a 32-bit int. The method returns void, so the call
        /// itself yields no result, unlike MessageDlgClass.Show.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void Show([In] int ParentWnd);
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Has no ComSourceInterfaces attribute, so this command exposes no .NET events, and it
    /// declares no dialog callbacks.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("87106975-DB20-11D3-AA9E-00C04F6803D1")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class LogoffCmdClass : ICommand, LogoffCmd, ICommand2
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void Update();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void Execute();
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Button values are bit flags, so one int can hold a set of buttons, and the combined members
    /// below are ORs of single buttons. The enum carries no Flags attribute, so ToString on a
    /// combination prints a number rather than member names.
    /// </summary>
    public enum MessageDlgButton
    {
        /// <summary>
        /// Zero sets no button bits, so ANDing it with any value tests nothing.
        /// </summary>
        nrNoButtons = 0,
        nrOKButton = 1,
        nrYesButton = 2,
        nrYesAllButton = 4,
        /// <summary>
        /// Retry through Skip sit in bits 16 to 19, and No through Help in bits 24 to 30, clear of
        /// the low bits used by OK, Yes and YesAll.
        /// </summary>
        nrRetryButton = 0x10000,
        nrIgnoreButton = 0x20000,
        nrContinueButton = 0x40000,
        nrSkipButton = 0x80000,
        nrNoButton = 0x1000000,
        nrNoAllButton = 0x2000000,
        nrCloseButton = 0x4000000,
        nrAbortButton = 0x8000000,
        nrCancelButton = 0x10000000,
        nrDetailsButton = 0x20000000,
        nrHelpButton = 0x40000000,
        /// <summary>
        /// Has the same value as nrHelpButton, so converting 0x40000000 back to a name may give
        /// either one.
        /// </summary>
        nrMaxButton = 0x40000000,
        /// <summary>
        /// Unlike the other members this is not a single button bit; its value 5 shares bit
        /// patterns with nrOKButton (1) and nrYesAllButton (4).
        /// </summary>
        nrMaxDisplayedButtons = 5,
        /// <summary>
        /// 0x10000001 is nrCancelButton (0x10000000) ORed with nrOKButton (1).
        /// </summary>
        nrOKCancelButtons = 0x10000001,
        /// <summary>
        /// 0x1000002 is nrNoButton (0x1000000) ORed with nrYesButton (2).
        /// </summary>
        nrYesNoButtons = 0x1000002,
        /// <summary>
        /// 0x11000002 adds nrCancelButton to the Yes/No pair: 0x10000000 | 0x1000000 | 2.
        /// </summary>
        nrYesNoCancelButtons = 0x11000002,
    }

    /// <summary>
    /// Has no event source interface: the outcome comes back as the return value of Show.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("31723ACE-2965-11D2-8BC8-00A0C970A730")]
    [ComImport]
    public class MessageDlgClass : IMessageDlg, MessageDlg, IMessageDlg2
    {
        /// <summary>
        /// The result is typed as MessageDlgButton, so callers compare it with the button members
        /// above.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern MessageDlgButton Show([In] int ParentWnd);
        /// <summary>
        /// C# cannot declare an indexed property on a class, so the option checkbox state appears
        /// as paired set_ and get_ methods that take the option index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_OptionChecked([In] int index, [In] bool pVal);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool get_OptionChecked([In] int index);
    }
}

namespace IMANEXTLib
{
    /// <summary>
    /// Icon values are plain identifiers, not flags: nrNoIcon is 0 and each specific icon is a
    /// distinct negative number.
    /// </summary>
    public enum MessageDlgIcon
    {
        nrNoIcon = 0,
        /// <summary>
        /// The nine icons run from -1 to -9 in declaration order.
        /// </summary>
        nrErrorIcon = -1,
        nrWarningIcon = -2,
        nrInformationIcon = -3,
        nrQuestionIcon = -4,
        nrDeleteIcon = -5,
        nrRecycleFileIcon = -6,
        nrRecycleFolderIcon = -7,
        nrRecycleMultipleIcon = -8,
        nrReplaceIcon = -9,
        /// <summary>
        /// Positive 10 matches the ten members from nrNoIcon (0) through nrReplaceIcon (-9), so it
        /// counts values and does not select an icon.
        /// </summary>
        nrIconCount = 10,
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// A command with the full set of callbacks: the ICommand members plus the ICommandCPSink
    /// dialog callbacks, with _ICommandEvents as its event source.
    /// </summary>
    [ComSourceInterfaces("IMANEXTLib._ICommandEvents\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("7D585357-3973-4533-9764-9E0286D0ABE9")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class NewMessageCmdClass : ICommand, NewMessageCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void Update();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void Execute();

        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Same member set as NewMessageCmdClass.
    /// </summary>
    [Guid("1E6A8844-54C8-11D2-A6E2-0060083A942D")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("IMANEXTLib._ICommandEvents\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class NewProfileCmdClass : ICommand, NewProfileCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void Update();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void Execute();

        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// The profile dialog implements the most interfaces of any dialog here, including
    /// INewProfileExtra and INewProfileExtra2, and raises _INewProfileDlgEvents.
    /// </summary>
    [Guid("1E6A8842-54C8-11D2-A6E2-0060083A942D")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("IMANEXTLib._INewProfileDlgEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class NewProfileDlgClass : INewProfileDlg, NewProfileDlg, _INewProfileDlgEvents_Event, INRTHelp, INewProfileExtra, INewProfileExtra2
    {
        /// <summary>
        /// Takes the parent window handle as an int, the same as the other Show methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void Show([In] int ParentWindow);

        /// <summary>
        /// UnmanagedType.Struct on an object return means a VARIANT, so the boxed .NET type of the
        /// result depends on the attribute being read.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetAttributeByID([In] Com.Interwoven.WorkSite.iManage.imProfileAttributeID field);

        /// <summary>
        /// newVal is marshalled as a VARIANT, so the boxed value should match the COM type the
        /// attribute expects; flag is a plain bool passed with the value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern void SetAttributeValueByID(
            [In] Com.Interwoven.WorkSite.iManage.imProfileAttributeID field,
            [In, MarshalAs(UnmanagedType.Struct)] object newVal,
            [In] bool flag);

        /// <summary>
        /// Returns the attribute as a BSTR converted to a string. Its dispatch ID is 14 here but 11
        /// in NewVersionDlgClass, so IDs cannot be copied between the two dialogs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(14)]
        public virtual extern string GetAttributeTextByID([In] Com.Interwoven.WorkSite.iManage.imProfileAttributeID field);
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Same member set as NewProfileCmdClass, under its own class ID.
    /// </summary>
    [Guid("1E6A8848-54C8-11D2-A6E2-0060083A942D")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("IMANEXTLib._ICommandEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class NewVersionCmdClass : ICommand, NewVersionCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void Update();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void Execute();

        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Shares the attribute members and dispatch IDs 1, 5 and 6 with NewProfileDlgClass but lacks
    /// the INewProfileExtra interfaces, and its events come from _INewVersionDlgEvents.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("IMANEXTLib._INewVersionDlgEvents\0\0")]
    [Guid("1E6A8846-54C8-11D2-A6E2-0060083A942D")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class NewVersionDlgClass : INewVersionDlg, NewVersionDlg, _INewVersionDlgEvents_Event, INRTHelp
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void Show([In] int ParentWindow);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(5)]
        public virtual extern object GetAttributeByID([In] Com.Interwoven.WorkSite.iManage.imProfileAttributeID field);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern void SetAttributeValueByID(
            [In] Com.Interwoven.WorkSite.iManage.imProfileAttributeID field,
            [In, MarshalAs(UnmanagedType.Struct)] object newVal,
            [In] bool flag);

        /// <summary>
        /// Dispatch ID 11, not 14 as on the profile dialog.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(11)]
        public virtual extern string GetAttributeTextByID([In] Com.Interwoven.WorkSite.iManage.imProfileAttributeID field);
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// No event source and no dialog callbacks; only the three command members.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("A88DB6A5-67BB-11D3-80B6-00C04F610DBB")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class O2KModeCmdClass : ICommand, O2KModeCmd, ICommand2
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void Update();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void Execute();
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Has no event source; callers drive it entirely through the method calls below.
    /// </summary>
    [Guid("ACCEA35B-2D24-417D-AB5E-26E5CCB609E4")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class OfflineProgressDlgClass : IOfflineProgressDlg, OfflineProgressDlg
    {
        /// <summary>
        /// set_Clip and get_Clip share dispatch ID 2 because they are the put and get halves of one
        /// property. The setter takes its VARIANT by ref.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern void set_Clip([In, MarshalAs(UnmanagedType.Struct)] ref object retval);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object get_Clip();
        /// <summary>
        /// The parent window handle goes in as an int, as with the Show methods elsewhere.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        public virtual extern void Create([In] int ParentWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        public virtual extern void Destroy();
        /// <summary>
        /// Here the int argument is named Delay rather than being a window handle, unlike the Show
        /// methods on the other dialogs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern void Show([In] int Delay);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern void Hide();
        /// <summary>
        /// Pause and Continue take no arguments, so the caller keeps no token between the two
        /// calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        public virtual extern void Pause();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(13)]
        public virtual extern void Continue();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void ResetProgressBar();
        /// <summary>
        /// ResetLastMode and SetCurrentMode both take an int Mode that is passed through unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void ResetLastMode([In] int Mode);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void SetCurrentMode([In] int Mode);
        /// <summary>
        /// The message is passed as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(22)]
        public virtual extern void AppendDetailMessage([In, MarshalAs(UnmanagedType.BStr)] string Message);
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The only command here whose event source is _IOpenCommandEvents instead of _ICommandEvents,
    /// so handlers written for the other commands' events do not attach to it.
    /// </summary>
    [ComSourceInterfaces("IMANEXTLib._IOpenCommandEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("E7A3DADC-521E-11D2-A6E1-0060083A942D")]
    [ComImport]
    public class OpenCmdClass : ICommand, OpenCmd, _IOpenCommandEvents_Event, ICommand2
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void Update();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void Execute();
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Raises _ICommandEvents but does not implement ICommandCPSink, so it declares no dialog
    /// callbacks.
    /// </summary>
    [ComSourceInterfaces("IMANEXTLib._ICommandEvents\0\0")]
    [Guid("701450F7-610F-464F-BB2D-75B59639884A")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class OpenNewFileCmdClass : ICommand, OpenNewFileCmd, _ICommandEvents_Event, ICommand2
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void Update();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void Execute();
    }
}

namespace IMANEXTLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Same member set as NewVersionCmdClass, with ICommandCPSink and _ICommandEvents.
    /// </summary>
    [Guid("7DBAB451-F905-11D2-A6F6-0060083A942D")]
    [ComSourceInterfaces("IMANEXTLib._ICommandEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class OpenROCmdClass : ICommand, OpenROCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void Initialize([In, MarshalAs(UnmanagedType.Interface)] ContextItems Context);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void Update();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void Execute();

        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
    }
}
