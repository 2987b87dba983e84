using System.Collections.Specialized;

namespace @lock
{
    /// <summary>
    /// Lookup table of the command menus: keys keep the order they were added in, and a key that
    /// is missing gives null.
    /// </summary>
    class HashList : OrderedDictionary
    {
    }
}
