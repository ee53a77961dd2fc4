// Stand-in for Microsoft.Office.Core (the host's COM add-in list) and for the Word, PowerPoint, Access and
// InfoPath interop assemblies, of which the add-in only names the _Application type (as a cast target).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;

namespace Microsoft.Office.Core
{
    // Setting Connect raises ConnectChanged, so the host can load or unload the add-in.
    public class COMAddIn
    {
        bool connect = true;
        public string ProgId { get; set; }
        public string Description { get; set; }
        public object Object { get; set; }
        public bool Connect
        {
            get => connect;
            set { if (connect != value) { connect = value; ConnectChanged?.Invoke(this, EventArgs.Empty); } }
        }
        public event EventHandler ConnectChanged;
    }

    // Item takes a 1-based index or a ProgId. Add is for the host program.
    public class COMAddIns : IEnumerable
    {
        readonly List<COMAddIn> list = new List<COMAddIn>();
        public int Count => list.Count;
        public COMAddIn Item(object Index)
        {
            var a = Index is string s ? list.FirstOrDefault(x => string.Equals(x.ProgId, s, StringComparison.OrdinalIgnoreCase))
                : Convert.ToInt32(Index) is int i && i >= 1 && i <= list.Count ? list[i - 1] : null;
            return a ?? throw new COMException("Invalid index.", unchecked((int)0x8002000B));
        }
        public COMAddIn Add(string progId, string description, object addin)
        {
            var a = new COMAddIn { ProgId = progId, Description = description, Object = addin };
            list.Add(a);
            return a;
        }
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }
}

namespace Microsoft.Office.Interop.Word { public interface _Application { } }
namespace Microsoft.Office.Interop.PowerPoint { public interface _Application { } }
namespace Microsoft.Office.Interop.Access { public interface _Application { } }
namespace Microsoft.Office.Interop.InfoPath { public interface _Application { } }
