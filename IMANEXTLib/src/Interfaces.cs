/*
 * Declares the interfaces that the command and dialog classes list and that no other file holds.
 * ICommand is the command contract that the host calls and the add-in's commands implement;
 * ICommandCPSink holds the dialog callbacks. The coclass, event and extra interfaces carry no
 * member that a class here needs, so they are empty.
 */
namespace IMANEXTLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The contract each command is driven through: the Host program creates a command from its
    /// ProgId, casts it to this interface and calls Initialize, Update and Execute once each, in
    /// that order. Initialize is therefore the only point where a command receives its context.
    /// </summary>
    public interface ICommand
    {
        /// <summary>
        /// Fixed dispatch ids let a late-bound caller reach these methods by number, so changing
        /// one breaks any caller that binds by that id. Context is passed in only, as a COM
        /// interface pointer. Its indexer finds an item such as "Session" or "SelectedFolder" by
        /// name, ignoring case, and gives null for a name the host never added, so an
        /// implementation has to allow for null.
        /// </summary>
        [DispId(15)]
        void Initialize([MarshalAs(UnmanagedType.Interface), In()] ContextItems Context);
        /// <summary>
        /// Update takes no arguments and returns nothing, so whatever it needs must already have
        /// been kept by Initialize.
        /// </summary>
        [DispId(16)]
        void Update();
        /// <summary>
        /// Execute returns nothing. A failure therefore reaches a COM caller only as an exception,
        /// which interop turns into a failing HRESULT.
        /// </summary>
        [DispId(17)]
        void Execute();
    }

    /// <summary>
    /// Dialog callbacks. Each one receives a single object that COM marshals as an IDispatch
    /// pointer, so the receiver can only make late-bound calls into it.
    /// </summary>
    public interface ICommandCPSink
    {
        void OnOK([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        void OnCancel([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
        void OnInitDialog([MarshalAs(UnmanagedType.IDispatch)] object pMyInterface);
    }

    /// <summary>
    /// These interfaces declare no members. A class that lists one gains only the type itself: a
    /// cast or an is-check against it succeeds, and there is nothing to implement.
    /// </summary>
    public interface Custom10LookupCmd { }
    public interface Custom11LookupCmd { }
    public interface Custom12LookupCmd { }
    public interface Custom1LookupCmd { }
    public interface Custom29LookupCmd { }
    public interface Custom2LookupCmd { }
    public interface Custom30LookupCmd { }
    public interface Custom3LookupCmd { }
    public interface Custom4LookupCmd { }
    public interface Custom5LookupCmd { }
    public interface Custom6LookupCmd { }
    public interface Custom7LookupCmd { }
    public interface Custom8LookupCmd { }
    public interface Custom9LookupCmd { }
    public interface DefaultEmailProfileCmd { }
    public interface DefaultProfileCmd { }
    public interface DeleteCmd { }
    public interface DocListCmd { }
    public interface EditProfileCmd { }
    public interface EditProfileDlg { }
    public interface EditSearchParamCmd { }
    public interface ExportCmd { }
    public interface ExportDlg { }
    public interface ExternalGroupLookupCmd { }
    public interface ExternalUserLookupCmd { }
    public interface FakeCallingObj { }
    public interface FindListCmd { }
    public interface FindListDlg { }
    /// <summary>
    /// ICommand2 is as empty as the rest, so a class that lists it alongside ICommand still
    /// implements only the three ICommand methods.
    /// </summary>
    public interface ICommand2 { }
    public interface IEditProfileDlg { }
    public interface IEditProfileDlg2 { }
    public interface IEditProfileExtra { }
    public interface IExportDlg { }
    public interface IFakeCallingObj { }
    public interface IFakeCallingObjHwnd { }
    public interface IFindListDlg { }
    public interface ILoginDlg { }
    public interface IMessageDlg { }
    public interface IMessageDlg2 { }
    public interface INRTHelp { }
    public interface INewProfileDlg { }
    public interface INewProfileExtra { }
    public interface INewProfileExtra2 { }
    public interface INewVersionDlg { }
    public interface IOfflineProgressDlg { }
    public interface ISynchronizeDlg { }
    public interface IUsrGrpSecurityDlg { }
    public interface LocalUserLookupCmd { }
    public interface LogRuleEventsCmd { }
    public interface LoginCmd { }
    public interface LoginDlg { }
    public interface LogoffCmd { }
    public interface MessageDlg { }
    public interface NewMessageCmd { }
    public interface NewProfileCmd { }
    public interface NewProfileDlg { }
    public interface NewVersionCmd { }
    public interface NewVersionDlg { }
    public interface O2KModeCmd { }
    public interface OfflineProgressDlg { }
    public interface OpenCmd { }
    public interface OpenNewFileCmd { }
    public interface OpenROCmd { }
    public interface SendDocUrlLinkCmd { }
    public interface SendFolderURLLinkCmd { }
    public interface SendLinkCmd { }
    public interface ShowWebViewCmd { }
    public interface SubClassLookupCmd { }
    public interface SynchronizeCmd { }
    public interface SynchronizeDlg { }
    public interface TypeLookupCmd { }
    public interface UnlockCmd { }
    public interface UserSelectionCmd { }
    public interface UsrGrpSecurityCmd { }
    public interface UsrGrpSecurityDlg { }
    public interface VersionsCmd { }
    public interface ViewCmd { }
    /// <summary>
    /// The _Event interfaces declare no events, so a class that lists them exposes nothing through
    /// them.
    /// </summary>
    public interface _ICommandEvents_Event { }
    public interface _IDialogEvents_Event { }
    public interface _IEditProfileDlgEvents_Event { }
    public interface _IFindListDlgEvents_Event { }
    public interface _ILoginDlgEvents_Event { }
    public interface _INewProfileDlgEvents_Event { }
    public interface _INewVersionDlgEvents_Event { }
    public interface _IOpenCommandEvents_Event { }
    public interface _ISynchronizeDlgEvents_Event { }
    public interface _IUsrGrpSecurityDlgEvents_Event { }
}
