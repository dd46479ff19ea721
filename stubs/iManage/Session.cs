/*
 * Stand-in for the document management server: loads databases, attribute captions, workspaces,
 * tabs, folders, search folders, My Matters folders, shortcuts and documents from one XML data
 * file and answers the add-in's calls from it. A profile attribute is written aN="value", N being
 * its imProfileAttributeID number; a document's text is its content.
 */
namespace Com.Interwoven.WorkSite.iManage
{
    using System;
    using System.Collections;
    using System.Collections.Generic;
    using System.Globalization;
    using System.IO;
    using System.Linq;
    using System.Text;
    using System.Xml.Linq;

    public class ManDMS
    {
        /// <summary>
        /// Takes the path of an XML data file and reads it whole at once, whereas the real
        /// CreateSession takes a server name and reaches the server only on login.
        /// </summary>
        public IManSession CreateSession(string dataFile)
        {
            return new ManSession(this, dataFile);
        }

        public IManProfileSearchParameters CreateProfileSearchParameters()
        {
            return new ManSearchParameters();
        }

        public IManWorkspaceSearchParameters CreateWorkspaceSearchParameters()
        {
            return new ManSearchParameters();
        }
    }

    public class ManStrings : IEnumerable
    {
        private readonly List<string> items = new List<string>();
        public void Add(string value) { items.Add(value); }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    public class ManAttributeDefinition
    {
        public string Caption { get; internal set; }
    }

    public class ManAttributeDefinitions
    {
        internal readonly Dictionary<int, string> Captions = new Dictionary<int, string>();
        public ManAttributeDefinition this[int id]
        {
            get
            {
                string caption;
                return new ManAttributeDefinition { Caption = Captions.TryGetValue(id, out caption) ? caption : "" };
            }
        }
    }

    public class ManHistory
    {
        public imHistEvent EventType { get; internal set; }
        public string Application { get; internal set; }
        public string Comments { get; internal set; }
    }

    public class ManHistoryList : List<ManHistory>
    {
        /// <summary>
        /// The duration and pagesPrinted arguments are accepted but not stored, unlike the real
        /// history entry, which keeps them; the entry stays only in this in-memory list.
        /// </summary>
        public void Add(imHistEvent historyEvent, int duration = 0, int pagesPrinted = 0, string application = "", string comments = "")
        {
            Add(new ManHistory { EventType = historyEvent, Application = application, Comments = comments });
        }
    }

    internal class ManSearchParameters : IManProfileSearchParameters, IManWorkspaceSearchParameters
    {
        internal readonly List<KeyValuePair<imProfileAttributeID, string>> Items = new List<KeyValuePair<imProfileAttributeID, string>>();
        public void Add(imProfileAttributeID id, string value) { Items.Add(new KeyValuePair<imProfileAttributeID, string>(id, value)); }
        public void Clear() { Items.Clear(); }
    }

    internal class ManList : IManFolders, IManContents, IManDocuments
    {
        private readonly Func<IEnumerable<object>> source;
        private List<object> items;
        internal ManList(Func<IEnumerable<object>> source) { this.source = source; Refresh(); }
        public int Count { get { return items.Count; } }
        public void Refresh() { items = source().ToList(); }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
        public IManDocument ItemByIndex(int index) { return (IManDocument)items[index - 1]; }
        public void Sort(IManObjectSort sort)
        {
            items = items.OrderBy(i => i, Comparer<object>.Create((a, b) => sort.Less(a, b) ? -1 : sort.Less(b, a) ? 1 : 0)).ToList();
        }
    }

    internal class ManSession : IManSession
    {
        private readonly List<ManDatabase> databases = new List<ManDatabase>();
        internal ManSession(ManDMS dms, string dataFile)
        {
            DMS = dms;
            XElement root = XDocument.Load(dataFile).Root;
            ServerName = (string)root.Attribute("server");
            MaxRowsForSearch = (int?)root.Attribute("maxrows") ?? 9999;
            foreach (XElement db in root.Elements("database"))
                databases.Add(new ManDatabase(this, db));
        }

        public string ServerName { get; private set; }
        public int MaxRowsForSearch { get; set; }
        public ManDMS DMS { get; private set; }
        public IEnumerable Databases { get { return databases; } }

        public IManFolders SearchWorkspaces(ManStrings databaseNames, IManProfileSearchParameters profileParameters, IManWorkspaceSearchParameters workspaceParameters)
        {
            List<string> names = databaseNames.Cast<string>().ToList();
            var parameters = (ManSearchParameters)profileParameters;
            return Limit(databases.Where(d => names.Contains(d.Name, StringComparer.OrdinalIgnoreCase))
                .SelectMany(d => d.Folders).Where(f => f.Type == imObjectType.imTypeWorkspace && parameters.Items.All(p => f.Matches(p.Key, p.Value))));
        }

        public IManFolder FindFolder(string name)
        {
            return databases.SelectMany(d => d.Folders).FirstOrDefault(f => string.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase));
        }

        internal ManList Limit(IEnumerable<object> items)
        {
            return new ManList(() => items.Take(MaxRowsForSearch));
        }
    }

    internal class ManDatabase : IManDatabase
    {
        internal readonly List<ManFolder> Folders = new List<ManFolder>();
        internal readonly List<ManDocument> Documents = new List<ManDocument>();
        private readonly ManSession session;

        internal ManDatabase(ManSession session, XElement element)
        {
            this.session = session;
            Name = (string)element.Attribute("name");
            AttributeDefinitions = new ManAttributeDefinitions();
            foreach (XElement caption in element.Elements("caption"))
                AttributeDefinitions.Captions[(int)caption.Attribute("id")] = caption.Value;
            foreach (XElement child in element.Elements().Where(e => e.Name != "caption"))
                new ManFolder(this, null, child);
        }

        public string Name { get; private set; }
        public IManSession Session { get { return session; } }
        public ManAttributeDefinitions AttributeDefinitions { get; private set; }

        public IManDocuments SearchDocuments(IManProfileSearchParameters parameters, bool latestVersionOnly)
        {
            return Search(((ManSearchParameters)parameters).Items, latestVersionOnly);
        }

        internal ManList Search(IEnumerable<KeyValuePair<imProfileAttributeID, string>> parameters, bool latestVersionOnly)
        {
            return session.Limit(Documents.Where(d => d.Type == imObjectType.imTypeDocument
                && (!latestVersionOnly || d.Version == Documents.Where(o => o.Number == d.Number).Max(o => o.Version))
                && parameters.All(p => d.Matches(p.Key, p.Value))));
        }

        internal ManDocument Latest(int number)
        {
            return Documents.Where(d => d.Number == number && d.Type == imObjectType.imTypeDocument).OrderBy(d => d.Version).LastOrDefault();
        }
    }

    /// <summary>A profile: the attribute values of a document or a workspace, read from aN attributes.</summary>
    internal abstract class ManProfiled
    {
        internal readonly Dictionary<int, string> Attributes = new Dictionary<int, string>();
        internal ManFolder Container;

        internal void ReadAttributes(XElement element)
        {
            foreach (XAttribute a in element.Attributes().Where(a => a.Name.LocalName.StartsWith("a")))
            {
                int id;
                if (int.TryParse(a.Name.LocalName.Substring(1), out id)) Attributes[id] = a.Value;
            }
        }

        internal string Attribute(imProfileAttributeID id)
        {
            if (id == imProfileAttributeID.imProfileContainerID) return Container == null ? "" : Container.ObjectID;
            string value;
            return Attributes.TryGetValue((int)id, out value) ? value : "";
        }

        /// <summary>A document-number value is a number or an inclusive range "from-to"; a create date is
        /// a date in the current culture; any other value is compared whole, ignoring case.</summary>
        internal bool Matches(imProfileAttributeID id, string value)
        {
            string own = Attribute(id);
            if (id == imProfileAttributeID.imProfileDocNum)
            {
                string[] range = value.Split('-');
                int number = int.Parse(own);
                return number >= int.Parse(range[0]) && number <= int.Parse(range[range.Length - 1]);
            }
            if (id == imProfileAttributeID.imProfileCreateDate)
                return own != "" && DateTime.Parse(own, CultureInfo.InvariantCulture).Date == DateTime.Parse(value, CultureInfo.CurrentCulture).Date;
            return string.Equals(own, value, StringComparison.OrdinalIgnoreCase);
        }
    }

    internal class ManDocument : ManProfiled, IManDocument, IManContentShortcut
    {
        private readonly ManDatabase database;
        private readonly string content;
        private readonly ManHistoryList history = new ManHistoryList();

        internal ManDocument(ManDatabase database, ManFolder container, XElement element)
        {
            this.database = database;
            Container = container;
            Type = element.Name == "docshortcut" ? imObjectType.imTypeContentShortcut : imObjectType.imTypeDocument;
            ReadAttributes(element);
            content = element.Value;
            database.Documents.Add(this);
        }

        internal imObjectType Type { get; private set; }
        public ManObjectType ObjectType { get { return new ManObjectType(Type); } }
        public int Number { get { return int.Parse(Attribute(imProfileAttributeID.imProfileDocNum)); } }
        public int Version { get { return Type == imObjectType.imTypeDocument ? int.Parse(Attribute(imProfileAttributeID.imProfileVersion)) : 0; } }
        public string Description { get { return Attribute(imProfileAttributeID.imProfileDescription); } }
        public string Extension { get { return Attribute(imProfileAttributeID.imProfileExtension); } }
        public IManDatabase Database { get { return database; } }
        public ManHistoryList HistoryList { get { return history; } }

        /// <summary>Dates come back as dates (read invariantly from the file), the rest as text.</summary>
        public object GetAttributeValueByID(imProfileAttributeID id)
        {
            string value = Attribute(id);
            if (value != "" && (id == imProfileAttributeID.imProfileCreateDate || id == imProfileAttributeID.imProfileEditDate))
                return DateTime.Parse(value, CultureInfo.InvariantCulture);
            if (id == imProfileAttributeID.imProfileDatabase) return database.Name;
            return value;
        }

        public void GetCopy(string path, imGetCopyOptions options)
        {
            // Writes the element's text, trimmed and ended with one newline, as UTF-8, and ignores
            // the options argument; the real GetCopy copies the stored document file from the
            // server.
            File.WriteAllBytes(path, Encoding.UTF8.GetBytes(content.Trim() + "\n"));
        }

        public IManDocument Resolve()
        {
            return database.Latest(Number);
        }
    }

    internal class ManFolder : ManProfiled, IManWorkspace, IManSubscriptionFolder, IManFolderShortcut
    {
        private static readonly Dictionary<string, imObjectType> Kinds = new Dictionary<string, imObjectType>
        {
            { "workspace", imObjectType.imTypeWorkspace }, { "tab", imObjectType.imTypeTab },
            { "folder", imObjectType.imTypeDocumentFolder }, { "searchfolder", imObjectType.imTypeSearchFolder },
            { "mymatters", imObjectType.imTypeSubscriptionFolder }, { "foldershortcut", imObjectType.imTypeFolderShortcut },
        };
        private readonly ManDatabase database;
        private readonly ManFolder parent;
        private readonly List<ManFolder> children = new List<ManFolder>();
        private readonly List<ManDocument> items = new List<ManDocument>();
        private readonly string target;

        internal ManFolder(ManDatabase database, ManFolder parent, XElement element)
        {
            this.database = database;
            this.parent = parent;
            Type = Kinds[element.Name.LocalName];
            Name = (string)element.Attribute("name");
            ObjectID = (string)element.Attribute("id");
            target = (string)element.Attribute("target");
            ReadAttributes(element);
            database.Folders.Add(this);
            if (parent != null) parent.children.Add(this);
            foreach (XElement child in element.Elements())
            {
                if (child.Name == "doc" || child.Name == "docshortcut")
                    items.Add(new ManDocument(database, this, child));
                else if (Type != imObjectType.imTypeSearchFolder)
                    new ManFolder(database, this, child);
            }
        }

        internal imObjectType Type { get; private set; }
        public ManObjectType ObjectType { get { return new ManObjectType(Type); } }
        public string Name { get; private set; }
        public string ObjectID { get; private set; }
        public IManDatabase Database { get { return database; } }

        public IManWorkspace Workspace
        {
            get
            {
                ManFolder folder = this;
                while (folder != null && folder.Type != imObjectType.imTypeWorkspace) folder = folder.parent;
                return folder;
            }
        }

        public IManFolders SubFolders { get { return new ManList(() => children); } }

        /// <summary>A search folder lists what its stored profile (its aN values) finds; any other folder
        /// lists its documents and content shortcuts. Both are cut at the session's MaxRowsForSearch.</summary>
        public IManContents Contents
        {
            get
            {
                if (Type == imObjectType.imTypeSearchFolder)
                    return database.Search(Attributes.Select(a => new KeyValuePair<imProfileAttributeID, string>((imProfileAttributeID)a.Key, a.Value)), true);
                return ((ManSession)database.Session).Limit(items);
            }
        }

        public IManFolder Resolve()
        {
            return database.Folders.FirstOrDefault(f => f.ObjectID == target);
        }
    }
}
