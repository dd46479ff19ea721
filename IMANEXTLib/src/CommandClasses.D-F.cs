/*
 * Declares COM-creatable classes that let managed code create the document client's command and
 * dialog objects by CLSID and call into them. Every member is an extern stub that the runtime
 * forwards to the native object, so none of them carries managed logic. The command classes share
 * one shape: a context collection goes in through Initialize, and Update and Execute take no
 * arguments. Every command class except the delete command also implements dialog callbacks that
 * receive an IDispatch object. The dialog classes expose Show plus members for attributes or
 * search strings, and a two-value enum encodes search direction.
 */
namespace IMANEXTLib
{
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;
	
	/// <summary>
	/// ComImport with this Guid makes new Custom9LookupCmdClass() ask COM for the registered class
	/// with that CLSID, so creation throws a COMException at run time on a machine where it is not
	/// registered. ClassInterface None means no managed class interface is generated, so callers go
	/// through the listed interfaces. ComSourceInterfaces binds the _ICommandEvents source to
	/// _ICommandEvents_Event, which exposes the native events for += subscription.
	/// </summary>
	[ComImport]
	[Guid("C985EC46-7A82-11D2-A6E4-0060083A942D")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._ICommandEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class Custom9LookupCmdClass : ICommand, Custom9LookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
	{
		/// <summary>
		/// Initialize is the only command member that receives the ContextItems collection. Update
		/// and Execute take nothing, so whatever they act on has to reach the object through this
		/// call or its own state. DispIds 15, 16 and 17 are the numbers late-bound IDispatch
		/// callers use, so they must match the native type library; they are the same in every
		/// command class here.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In()] ContextItems Context);
		/// <summary>
		/// extern with InternalCall means the body lives in the native object, and the runtime only
		/// marshals the call across.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(16)]
		public virtual extern void Update();
		/// <summary>
		/// Execute takes no arguments and returns nothing, so a failure arrives as a COMException
		/// built from the native HRESULT rather than as a return value.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(17)]
		public virtual extern void Execute();
		/// <summary>
		/// OnOK, OnCancel and OnInitDialog pair with ICommandCPSink, and DeleteCmdClass, which
		/// omits that interface, also omits all three. Each passes its argument marshaled as an
		/// IDispatch pointer, so the object handed in must be reachable through IDispatch.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
		/// <summary>
		/// Carries no DispId here, like OnOK, so only the interface slot identifies it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
	}
	
	/// <summary>
	/// DefaultEmailProfileCmd Class
	/// </summary>
	[ComImport]
	[Guid("6131106F-B9EE-11D6-ABF9-00C04F6803D1")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._ICommandEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class DefaultEmailProfileCmdClass : ICommand, DefaultEmailProfileCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
	{
		/// <summary>
		/// Same members and dispatch numbers as Custom9LookupCmdClass. Only the CLSID differs, so
		/// choosing this type is what decides which native command gets created.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In()] ContextItems Context);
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
	/// DefaultProfileCmd Class
	/// </summary>
	[ComImport]
	[Guid("7DBAB453-F905-11D2-A6F6-0060083A942D")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._ICommandEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class DefaultProfileCmdClass : ICommand, DefaultProfileCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
	{
		/// <summary>
		/// Same command shape again, distinguished solely by the CLSID on the class.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In()] ContextItems Context);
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
	/// DeleteCmd Class
	/// </summary>
	[ComImport]
	[Guid("69C5CC66-4E76-11D2-A6E1-0060083A942D")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._ICommandEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class DeleteCmdClass : ICommand, DeleteCmd, _ICommandEvents_Event, ICommand2
	{
		/// <summary>
		/// DeleteCmdClass lists only ICommand, ICommand2 and the event interface, so it declares
		/// just these three command members and no dialog callbacks.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In()] ContextItems Context);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(16)]
		public virtual extern void Update();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(17)]
		public virtual extern void Execute();
	}
	
	/// <summary>
	/// DocListCmd Class
	/// </summary>
	[ComImport]
	[Guid("A55B3FE3-11E9-11D6-BBA5-00C04F610D7A")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._ICommandEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class DocListCmdClass : ICommand, DocListCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
	{
		/// <summary>
		/// Another command with the shared shape. Its CLSID alone sets it apart from the other
		/// lookup, profile and list commands.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In()] ContextItems Context);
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
	/// EditProfileCmd Class
	/// </summary>
	[ComImport]
	[Guid("1E6A8840-54C8-11D2-A6E2-0060083A942D")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._ICommandEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class EditProfileCmdClass : ICommand, EditProfileCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
	{
		/// <summary>
		/// Same command members as the others. The matching dialog is declared separately as
		/// EditProfileDlgClass with its own event source.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In()] ContextItems Context);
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
	/// EditProfileDlg Class
	/// </summary>
	[ComImport]
	[Guid("1E6A883E-54C8-11D2-A6E2-0060083A942D")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._IEditProfileDlgEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class EditProfileDlgClass : IEditProfileDlg, EditProfileDlg, _IEditProfileDlgEvents_Event, IEditProfileExtra, IEditProfileDlg2, INRTHelp
	{
		/// <summary>
		/// EditProfileDlgClass raises events through _IEditProfileDlgEvents rather than the command
		/// event source. Show takes its parent as a plain int, not an IntPtr, so a handle-typed
		/// value has to be narrowed to int first.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1)]
		public virtual extern void Show([In()] int ParentWindow);
		/// <summary>
		/// The attribute comes back as a VARIANT unpacked into object, so callers have to check its
		/// runtime type before casting it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(5)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetAttributeByID([In()]Com.Interwoven.WorkSite.iManage.imProfileAttributeID AttributeNumber);
		/// <summary>
		/// newVal is marshaled as a VARIANT, so the boxed .NET value is converted according to its
		/// runtime type. The field is chosen by the same AttributeID enum that GetAttributeByID
		/// takes.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(8)]
		public virtual extern void SetAttributeValueByID([In()]Com.Interwoven.WorkSite.iManage.imProfileAttributeID field, [In(), MarshalAs(UnmanagedType.Struct)] object newVal, [In()] bool flag);
		/// <summary>
		/// Unlike GetAttributeByID, this returns a BSTR converted to a managed string, so callers
		/// get text without unpacking a VARIANT.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(11)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetAttributeTextByID([In()]Com.Interwoven.WorkSite.iManage.imProfileAttributeID field);
	}
	
	/// <summary>
	/// EditSearchParamCmd Class
	/// </summary>
	[ComImport]
	[Guid("0AC2DF63-23F8-11D3-AD2F-00C04F6803D0")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._ICommandEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class EditSearchParamCmdClass : ICommand, EditSearchParamCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
	{
		/// <summary>
		/// The search-parameter command shares the common command shape and the dispatch numbers 15
		/// to 17.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In()] ContextItems Context);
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
	/// ExportCmd Class
	/// </summary>
	[ComImport]
	[Guid("FAB05276-EC51-11D2-AD20-00C04F6803D0")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._ICommandEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class ExportCmdClass : ICommand, ExportCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
	{
		/// <summary>
		/// The export command follows the same Initialize, Update, Execute pattern. Its dialog is
		/// ExportDlgClass below.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In()] ContextItems Context);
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
	/// ExportDlg Class
	/// </summary>
	[ComImport]
	[Guid("FAB05275-EC51-11D2-AD20-00C04F6803D0")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._IDialogEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class ExportDlgClass : IExportDlg, ExportDlg, _IDialogEvents_Event, INRTHelp
	{
		/// <summary>
		/// ExportDlgClass declares _IDialogEvents as its source, so handlers attach through
		/// _IDialogEvents_Event rather than the command events. Show is its only member declared
		/// here.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1)]
		public virtual extern void Show([In()] int ParentWindow);
	}
	
	/// <summary>
	/// ExternalGroupLookupCmd class
	/// </summary>
	[ComImport]
	[Guid("F11825AE-CAA5-11D3-80E5-00C04F610E2C")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._ICommandEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class ExternalGroupLookupCmdClass : ICommand, ExternalGroupLookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
	{
		/// <summary>
		/// The group lookup has the same command shape as the user lookup that follows and differs
		/// only by CLSID.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In()] ContextItems Context);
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
	/// ExternalUserLookupCmd class
	/// </summary>
	[ComImport]
	[Guid("65EC5E4C-870F-11D3-80D3-00C04F610E2C")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._ICommandEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class ExternalUserLookupCmdClass : ICommand, ExternalUserLookupCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
	{
		/// <summary>
		/// The user lookup keeps the same dispatch numbers, so late-bound callers can drive it
		/// exactly like the group lookup.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In()] ContextItems Context);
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
	/// FakeCallingObj Class
	/// </summary>
	[ComImport]
	[Guid("6C206135-1A17-482D-B3B7-996B89F2EA55")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class FakeCallingObjClass : IFakeCallingObj, FakeCallingObj, IFakeCallingObjHwnd
	{
		/// <summary>
		/// FakeCallingObjClass is keyed by imProfileAttributeID, not the AttributeID used by
		/// EditProfileDlgClass, so values of one enum need a cast to be passed to the other. It
		/// declares no event source, so nothing on it can be subscribed to.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetAttributeByID([In()]Com.Interwoven.WorkSite.iManage.imProfileAttributeID id);
		/// <summary>
		/// Mirrors EditProfileDlgClass.SetAttributeValueByID with the value marshaled as a VARIANT,
		/// but under DispId 2 instead of 8.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(2)]
		public virtual extern void SetAttributeValueByID([In()]Com.Interwoven.WorkSite.iManage.imProfileAttributeID id, [In(), MarshalAs(UnmanagedType.Struct)] object newVal, [In()] bool flag);
	}
	
	/// <summary>
	/// Find Direction Constant
	/// </summary>
	public enum FindDirection
	{
		
		/// <summary>
		/// Search next (that is, forward), from current cursor position to end of text.
		/// </summary>
		nrFindForward = 0,
		
		/// <summary>
		/// Search previous (that is, backward), from current position to beginning of text.
		/// </summary>
		nrFindBackward = 1,
	}
	
	/// <summary>
	/// FindListCmd Class
	/// </summary>
	[ComImport]
	[Guid("1CB4BA3C-53EE-11D2-A6E2-0060083A942D")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._ICommandEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class FindListCmdClass : ICommand, FindListCmd, _ICommandEvents_Event, ICommand2, ICommandCPSink
	{
		/// <summary>
		/// The find-list command shares the common command shape. Its dialog is FindListDlgClass
		/// below.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface), In()] ContextItems Context);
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
	/// FindListDlg Class
	/// </summary>
	[ComImport]
	[Guid("1CB4BA3A-53EE-11D2-A6E2-0060083A942D")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IMANEXTLib._IFindListDlgEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class FindListDlgClass : IFindListDlg, FindListDlg, _IFindListDlgEvents_Event, INRTHelp
	{
		/// <summary>
		/// FindListDlgClass raises events through _IFindListDlgEvents. Show takes its parent as an
		/// int, as the other dialogs do.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1)]
		public virtual extern void Show([In()] int ParentWindow);
		/// <summary>
		/// The search string is marshaled as a BSTR and index is passed as an int. Any range check
		/// on index happens in the native dialog, because this stub passes the value through
		/// unchanged.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(6)]
		public virtual extern void AddSearchString([MarshalAs(UnmanagedType.BStr)] string bstrSearchString, int index);
		/// <summary>
		/// Removes by the same int index that AddSearchString takes, so both calls address entries
		/// by position.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(7)]
		public virtual extern void DeleteSearchString(int index);
		/// <summary>
		/// FindNext takes only a window value as an int. No FindDirection is passed here, so the
		/// direction is not chosen through this call.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(9)]
		public virtual extern void FindNext(int hWnd);
	}
}
