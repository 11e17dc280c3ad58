// Stand-in for the LNS host's database (Echelon LNS object server): one XML file of this stand-in's own
// format, named by the environment variable LNS_DATABASE. It is read when the object server opens (just
// before the network tool or plug-in opens a network) and written back whenever the program changes it.
// The file stands for the devices too: a value edited in it while a monitor set polls is the device's
// own change (Poll).
//
// <LnsDatabase CurrentFormatLocale="...">
//   <FormatLocale Name="..." .../>            <ComponentApp Name="..." RegisteredServer="..." .../>
//   <Network Name="..."><System Name="..." ImportDirectory="..." MgmtMode="0">
//     <DeviceTemplate Name="..." ProgramId="..."><Interface>...</Interface></DeviceTemplate>
//     <Subsystem Name="..."><AppDevice Name="..." ProgramId="..." NeuronId="..." State="...">
//       <Interface>
//         <NetworkVariable Name="nviX" Index="0" SnvtId="105" SnvtTypeIsModifiable="true" Value="...">
//           <ConfigProperty .../> <Target Device="..." Nv="..."/> <Hub Device="..." Nv="..."/>
//         </NetworkVariable>
//         <ConfigProperty Name="..." Value="..."/>   (or with <Element Value="..."/> children for arrays)
//         <LonMarkObject Name="..." Index="0"><Member Index="3"/><ConfigProperty .../></LonMarkObject>
//       </Interface>
//     </AppDevice></Subsystem>
//   </System></Network>
// </LnsDatabase>
namespace Echelon.LNS.Interop
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;
    using System.Runtime.InteropServices;
    using System.Xml.Linq;

    internal sealed class LnsDatabase
    {
        public const string Variable = "LNS_DATABASE";

        readonly string path;
        readonly Dictionary<XElement, object> wrappers = new Dictionary<XElement, object>();
        readonly List<KeyValuePair<XAttribute, string>> undo = new List<KeyValuePair<XAttribute, string>>();
        readonly List<Tuple<XElement, string>> undoAdded = new List<Tuple<XElement, string>>();
        int transactionDepth;
        int nextHandle = 1;
        DateTime written;

        public XDocument Document { get; }
        public LcaObjectServer Server { get; }
        public XElement Root => Document.Root;

        public LnsDatabase(LcaObjectServer server, string file)
        {
            Server = server;
            if (string.IsNullOrEmpty(file))
                throw new COMException("No LNS database: set " + Variable + " to the database file", (int)ObjectErrorEnum.LcaObjectErrorCodeObjectNotFound);
            path = file.Replace('\\', Path.DirectorySeparatorChar);
            Document = File.Exists(path) ? XDocument.Load(path) : new XDocument(new XElement("LnsDatabase"));
            written = File.GetLastWriteTimeUtc(path);
            var used = Document.Descendants().Select(e => (int?)e.Attribute("Handle") ?? 0);
            nextHandle = used.DefaultIfEmpty(0).Max() + 1;
        }

        public string Folder => Path.GetDirectoryName(Path.GetFullPath(path));

        /// <summary>One wrapper per element, so the same database object always gives the same object.</summary>
        public T Wrap<T>(XElement e, Func<XElement, T> make) where T : class
        {
            if (e == null) return null;
            object o;
            if (!wrappers.TryGetValue(e, out o)) { o = make(e); wrappers[e] = o; }
            return (T)o;
        }

        public int Handle(XElement e)
        {
            var a = e.Attribute("Handle");
            if (a == null) { e.SetAttributeValue("Handle", nextHandle++); a = e.Attribute("Handle"); }
            return (int)a;
        }

        public void Set(XElement e, string name, object value)
        {
            var a = e.Attribute(name);
            if (transactionDepth > 0)
            {
                if (a != null) undo.Add(new KeyValuePair<XAttribute, string>(a, a.Value));
                else undoAdded.Add(Tuple.Create(e, name));
            }
            e.SetAttributeValue(name, value);
            Changed();
        }

        public void Changed()
        {
            if (transactionDepth == 0) { Document.Save(path); written = File.GetLastWriteTimeUtc(path); }
        }

        /// <summary>
        /// Where the file changed since it was read or written, takes its values of the monitored network
        /// variables and the systems' management modes, raising their events for those that changed.
        /// </summary>
        public void Poll()
        {
            if (transactionDepth > 0 || File.GetLastWriteTimeUtc(path) == written) return;
            XDocument file;
            try { file = XDocument.Load(path); }
            catch (Exception) { return; } // still being written
            written = File.GetLastWriteTimeUtc(path);
            foreach (var nv in Server.MonitorPoints.Where(p => p.Active).Select(p => p.NetworkVariable.E).Distinct().ToList())
            {
                var value = (string)Same(file, nv)?.Attribute("Value");
                if (value != null && value != (string)nv.Attribute("Value")) { nv.SetAttributeValue("Value", value); Server.NvChanged(nv); }
            }
            foreach (var system in Root.Descendants("System").ToList())
            {
                var mode = (int?)Same(file, system)?.Attribute("MgmtMode") ?? 0;
                if (mode != ((int?)system.Attribute("MgmtMode") ?? 0)) Wrap(system, e => new LcaSystem(this, e)).TakeMgmtMode(mode);
            }
        }

        /// <summary>The element of the other file at the same place: the same names and indexes from the root down.</summary>
        static XElement Same(XDocument other, XElement e)
        {
            var found = other.Root;
            foreach (var step in e.AncestorsAndSelf().Reverse().Skip(1))
                found = found?.Elements(step.Name).FirstOrDefault(x => (string)x.Attribute("Name") == (string)step.Attribute("Name")
                                                                      && (string)x.Attribute("Index") == (string)step.Attribute("Index"));
            return found;
        }

        public void StartTransaction() => transactionDepth++;

        public void CommitTransaction()
        {
            if (transactionDepth == 0) throw new COMException("No transaction in progress");
            if (--transactionDepth == 0) { undo.Clear(); undoAdded.Clear(); Changed(); }
        }

        public void CancelTransaction()
        {
            if (transactionDepth == 0) return;
            transactionDepth = 0;
            for (int i = undo.Count - 1; i >= 0; i--) undo[i].Key.Value = undo[i].Value;
            foreach (var t in undoAdded) t.Item1.SetAttributeValue(t.Item2, null);
            var restored = undo.Select(u => u.Key.Parent).Where(e => e.Name == "NetworkVariable").Distinct().ToList();
            undo.Clear(); undoAdded.Clear();
            foreach (var nv in restored) Server.NvChanged(nv);
        }

        public static COMException NotFound(object what) =>
            new COMException("Object not found: " + what, (int)ObjectErrorEnum.LcaObjectErrorCodeObjectNotFound);
    }

    /// <summary>Base of the database objects: an element of the database file.</summary>
    public abstract class LcaDbObject
    {
        internal readonly XElement E;
        internal readonly LnsDatabase Db;

        internal LcaDbObject(LnsDatabase db, XElement e) { Db = db; E = e; }

        internal string Get(string name) => (string)E.Attribute(name);
        internal int GetInt(string name) => (int?)E.Attribute(name) ?? 0;
        internal void Set(string name, object value) => Db.Set(E, name, value);

        public virtual string Name { get => Get("Name"); set => Set("Name", value); }
        public int Handle => Db.Handle(E);
    }

    /// <summary>A collection of database objects: Item by 1-based position or by name, ItemByIndex by the objects' index.</summary>
    public class LcaCollection<T> : System.Collections.IEnumerable where T : LcaDbObject
    {
        internal readonly LnsDatabase Db;
        internal readonly XElement Owner;
        readonly Func<IEnumerable<XElement>> source;
        readonly Func<XElement, T> make;
        readonly Func<XElement, int, int> key;

        internal LcaCollection(LnsDatabase db, XElement owner, Func<IEnumerable<XElement>> source, Func<XElement, T> make,
                               Func<XElement, int, int> key = null)
        {
            Db = db; Owner = owner; this.source = source; this.make = make;
            this.key = key ?? ((e, position) => (int?)e.Attribute("Index") ?? position);
        }

        internal List<T> Items => source().Select(e => Db.Wrap(e, make)).ToList();

        public int Count => source().Count();

        public T this[object index]
        {
            get
            {
                var items = Items;
                if (index is string name)
                    return items.FirstOrDefault(i => i.Name == name) ?? throw LnsDatabase.NotFound(name);
                int n = Convert.ToInt32(index);
                if (n < 1 || n > items.Count) throw LnsDatabase.NotFound(index);
                return items[n - 1];
            }
        }

        public T ItemByIndex(int index)
        {
            var elements = source().ToList();
            for (int i = 0; i < elements.Count; i++)
                if (key(elements[i], i) == index) return Db.Wrap(elements[i], make);
            throw LnsDatabase.NotFound(index);
        }

        public System.Collections.IEnumerator GetEnumerator() => Items.GetEnumerator();
    }
}
