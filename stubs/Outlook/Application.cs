/*
 * Stand-in for the mail client that the add-in reaches with CreateObject("Outlook.Application"):
 * CreateItemFromTemplate reads a saved message (MIME text) with MimeKit and offers its attachments,
 * 1-based. An attached message is offered as "<subject>.msg" and saved as MIME text, so it can be
 * opened in turn.
 */
namespace Outlook
{
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;
    using MimeKit;

    public class Application
    {
        public Application()
        {
            Session = new NameSpace();
        }

        public NameSpace Session { get; private set; }

        public MailItem CreateItemFromTemplate(string templatePath, object inFolder)
        {
            return new MailItem(MimeMessage.Load(templatePath));
        }
    }

    public class NameSpace
    {
        /// <summary>No folders are kept: the folder that a new item would be placed in is not used here.</summary>
        public object GetDefaultFolder(int folderType)
        {
            return null;
        }
    }

    public class MailItem
    {
        internal MailItem(MimeMessage message)
        {
            Attachments = new Attachments(message.Attachments.Select(a => new Attachment(a)));
        }

        public Attachments Attachments { get; private set; }
    }

    public class Attachments
    {
        private readonly List<Attachment> items;
        internal Attachments(IEnumerable<Attachment> items) { this.items = items.ToList(); }
        public int Count { get { return items.Count; } }
        public Attachment Item(int index) { return items[index - 1]; }
    }

    public class Attachment
    {
        private readonly MimeEntity entity;
        internal Attachment(MimeEntity entity) { this.entity = entity; }

        public string FileName
        {
            get
            {
                var message = entity as MessagePart;
                return message != null ? message.Message.Subject + ".msg" : ((MimePart)entity).FileName;
            }
        }

        public void SaveAsFile(string path)
        {
            using (FileStream stream = File.Create(path))
            {
                var message = entity as MessagePart;
                if (message != null) message.Message.WriteTo(stream);
                else ((MimePart)entity).Content.DecodeTo(stream);
            }
        }
    }
}
