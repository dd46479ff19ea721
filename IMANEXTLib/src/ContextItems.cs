/*
 * The context collection that the host hands to a command's Initialize: named items, such as the
 * selected folder or the session, each with its Name and Value.
 */
namespace IMANEXTLib
{
    using System.Collections;
    using System.Collections.Generic;

    public class ContextItem
    {
        public string Name { get; set; }
        public object Value { get; set; }
    }

    public class ContextItems : IEnumerable
    {
        private readonly List<ContextItem> items = new List<ContextItem>();

        /// <summary>
        /// The item of that name, case-insensitively, or null when the host put none in.
        /// </summary>
        public object this[string name]
        {
            get
            {
                ContextItem item = items.Find(i => string.Equals(i.Name, name, System.StringComparison.OrdinalIgnoreCase));
                return item == null ? null : item.Value;
            }
        }

        public void Add(string name, object value)
        {
            items.Add(new ContextItem { Name = name, Value = value });
        }

        public IEnumerator GetEnumerator()
        {
            return items.GetEnumerator();
        }
    }
}
