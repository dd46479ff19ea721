/*
 * Stand-in for the document management client API (the server cannot be had here): the types that
 * the add-in declares, with only the members it calls. ManDMS.CreateSession opens a session on a
 * plain XML data file (see Session.cs and ../sample.xml).
 */
namespace Com.Interwoven.WorkSite.iManage
{
    using System.Collections;

    public class ManObjectType
    {
        internal ManObjectType(imObjectType type) { ObjectType = type; }
        public imObjectType ObjectType { get; private set; }
    }

    public interface IManContent
    {
        ManObjectType ObjectType { get; }
    }

    public interface IManDocument : IManContent
    {
        int Number { get; }
        int Version { get; }
        string Description { get; }
        string Extension { get; }
        IManDatabase Database { get; }
        ManHistoryList HistoryList { get; }
        object GetAttributeValueByID(imProfileAttributeID id);
        void GetCopy(string path, imGetCopyOptions options);
    }

    public interface IManContentShortcut : IManContent
    {
        IManDocument Resolve();
    }

    public interface IManFolder
    {
        ManObjectType ObjectType { get; }
        string Name { get; }
        string ObjectID { get; }
        IManDatabase Database { get; }
        IManWorkspace Workspace { get; }
        IManFolders SubFolders { get; }
        IManContents Contents { get; }
    }

    public interface IManWorkspace : IManFolder { }

    public interface IManSubscriptionFolder : IManFolder { }

    public interface IManFolderShortcut : IManFolder
    {
        IManFolder Resolve();
    }

    public interface IManFolders : IEnumerable
    {
        int Count { get; }
    }

    public interface IManContents : IEnumerable
    {
        int Count { get; }
        void Refresh();
    }

    public interface IManDocuments : IEnumerable
    {
        int Count { get; }
        IManDocument ItemByIndex(int index);
        void Sort(IManObjectSort sort);
    }

    /// <summary>The caller's order for IManDocuments.Sort: whether the first object goes before the second.</summary>
    public interface IManObjectSort
    {
        bool Less(object obj1, object obj2);
    }

    public interface IManDatabase
    {
        string Name { get; }
        IManSession Session { get; }
        ManAttributeDefinitions AttributeDefinitions { get; }
        IManDocuments SearchDocuments(IManProfileSearchParameters parameters, bool latestVersionOnly);
    }

    /// <summary>
    /// The real session must log in before its databases and searches can be used; this interface
    /// has no login member, and a session made by ManDMS.CreateSession answers at once.
    /// </summary>
    public interface IManSession
    {
        string ServerName { get; }
        int MaxRowsForSearch { get; set; }
        ManDMS DMS { get; }
        IEnumerable Databases { get; }
        IManFolders SearchWorkspaces(ManStrings databases, IManProfileSearchParameters profileParameters, IManWorkspaceSearchParameters workspaceParameters);
        IManFolder FindFolder(string name);
    }

    public interface IManProfileSearchParameters
    {
        void Add(imProfileAttributeID id, string value);
        void Clear();
    }

    public interface IManWorkspaceSearchParameters
    {
        void Clear();
    }
}
