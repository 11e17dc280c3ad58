// Stand-in for the LNS object server (Echelon.LNS.Interop): object server -> networks -> systems ->
// subsystems -> application devices -> interface -> LonMark objects, network variables and
// configuration properties, with data points whose formatted values are read from and written to the
// database file (see Database.cs), and the object server's events.
namespace Echelon.LNS.Interop
{
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using System.Runtime.InteropServices;
    using System.Threading;
    using System.Xml.Linq;

    public delegate void OnNvMonitorPointUpdateEventHandler(object NvMonitorPoint, object DataPoint, object SrcAddr);
    public delegate void OnNodeConnChangeEventHandler(int NetworkHandle, int SystemHandle, short EventTag, int TargetDeviceHandle, short Version,
                                                      short ConnectionChangeType, short TargetNvMtIndex, int HubDeviceHandle, short HubNvMtIndex);
    public delegate void OnSystemMgmtModeChangeEventHandler(int NetworkHandle, int SystemHandle, short newMgmtMode);

    public class LcaObjectServer
    {
        LnsDatabase db;
        readonly string file;
        internal readonly List<LcaNvMonitorPoint> MonitorPoints = new List<LcaNvMonitorPoint>();

        /// <summary>The database is the file named by the environment variable LNS_DATABASE.</summary>
        public LcaObjectServer() : this(Environment.GetEnvironmentVariable(LnsDatabase.Variable)) { }

        public LcaObjectServer(string databaseFile) { file = databaseFile; }

        public event OnNvMonitorPointUpdateEventHandler OnNvMonitorPointUpdateEvent;
        public event OnNodeConnChangeEventHandler OnNodeConnChangeEvent;
        public event OnSystemMgmtModeChangeEventHandler OnSystemMgmtModeChangeEvent;

        internal LnsDatabase Db { get { if (db == null) Open(); return db; } }

        public bool IsOpen => db != null;
        public void Open() { if (db == null) db = new LnsDatabase(this, file); }
        public void Close() { db = null; Network = null; System = null; }

        /// <summary>
        /// In this stub RemoteFlag is only stored, and Open ignores it, so the stub always opens
        /// the local database file. The LNS object server uses it to choose between local and
        /// remote access.
        /// </summary>
        public bool RemoteFlag { get; set; }
        public int Flags { get; set; }
        public LcaNetwork Network { get; internal set; }
        public LcaSystem System { get; internal set; }

        public LcaNetworks Networks => new LcaNetworks(Db, Db.Root);
        public LcaComponentApps ComponentApps => new LcaComponentApps(Db, Db.Root);
        public LcaFormatLocales FormatLocales => new LcaFormatLocales(Db, Db.Root);

        public LcaFormatLocale CurrentFormatLocale
        {
            get
            {
                var name = (string)Db.Root.Attribute("CurrentFormatLocale");
                return name == null ? null : FormatLocales.Items.FirstOrDefault(l => l.Name == name);
            }
            set => Db.Set(Db.Root, "CurrentFormatLocale", value?.Name);
        }

        /// <summary>Tells the enabled monitor points of this network variable its current value.</summary>
        internal void NvChanged(XElement nv)
        {
            foreach (var point in MonitorPoints.ToList())
                if (point.Watches(nv)) RaiseUpdate(point);
        }

        /// <summary>Delivered later on the point's thread, while the point still monitors.</summary>
        internal void RaiseUpdate(LcaNvMonitorPoint point) => Deliver(point.Context, () =>
        {
            if (point.Active && MonitorPoints.Contains(point)) OnNvMonitorPointUpdateEvent?.Invoke(point, point.DataPoint, null);
        });

        /// <summary>Runs the action through the thread's message loop; at once where there is none.</summary>
        internal static void Deliver(SynchronizationContext context, Action action)
        {
            if (context == null) { action(); return; }
            try { context.Post(_ => action(), null); }
            catch (Exception) { } // the thread's loop has ended
        }

        internal void RaiseMgmtModeChange(LcaSystem system) =>
            OnSystemMgmtModeChangeEvent?.Invoke(system.Network.Handle, system.Handle, (short)system.MgmtMode);
    }

    public interface ILcaNetwork
    {
        int Handle { get; }
        LcaMonitorSet CreateTemporaryMonitorSet();
    }

    public class LcaNetwork : LcaDbObject, ILcaNetwork
    {
        internal LcaNetwork(LnsDatabase db, XElement e) : base(db, e) { }

        public bool IsOpen { get; private set; }
        public void Open() { IsOpen = true; Db.Server.Network = this; }
        public void Close() { IsOpen = false; if (Db.Server.Network == this) Db.Server.Network = null; }
        public LcaSystems Systems => new LcaSystems(Db, E);
        public LcaMonitorSet CreateTemporaryMonitorSet() => new LcaMonitorSet(Db);
    }

    public class LcaNetworks : LcaCollection<LcaNetwork>
    {
        internal LcaNetworks(LnsDatabase db, XElement root) : base(db, root, () => root.Elements("Network"), e => new LcaNetwork(db, e)) { }
    }

    public interface ILcaSystem
    {
        int Handle { get; }
        void StartTransaction();
        void CommitTransaction();
        void CancelTransaction();
    }

    public class LcaSystem : LcaDbObject, ILcaSystem
    {
        bool mgmtModeEvents;

        internal LcaSystem(LnsDatabase db, XElement e) : base(db, e) { }

        public bool IsOpen { get; private set; }
        public void Open() { IsOpen = true; Db.Server.System = this; }
        public void Close() { IsOpen = false; if (Db.Server.System == this) Db.Server.System = null; }
        internal LcaNetwork Network => Db.Wrap(E.Parent, e => new LcaNetwork(Db, e));

        /// <summary>Folder that .xif files are imported from; the database's folder when the file names none.</summary>
        public string ImportDirectory { get => Get("ImportDirectory") ?? Db.Folder; set => Set("ImportDirectory", value); }

        public int MgmtMode
        {
            get => GetInt("MgmtMode");
            set { Set("MgmtMode", value); if (mgmtModeEvents) Db.Server.RaiseMgmtModeChange(this); }
        }

        /// <summary>A management mode changed outside the program (in the database file).</summary>
        internal void TakeMgmtMode(int value)
        {
            E.SetAttributeValue("MgmtMode", value);
            if (mgmtModeEvents) Db.Server.RaiseMgmtModeChange(this);
        }

        public void BeginSystemMgmtModeChangeEvent() => mgmtModeEvents = true;
        /// <summary>
        /// This does nothing in this stub, and OnNodeConnChangeEvent is never raised. LNS, by
        /// contrast, reports connection changes in the system to that event once this has been
        /// called.
        /// </summary>
        public void BeginNodeConnChangeEvent() { }

        public void StartTransaction() => Db.StartTransaction();
        public void CommitTransaction() => Db.CommitTransaction();
        public void CancelTransaction() => Db.CancelTransaction();

        public LcaComponentApps ComponentApps => new LcaComponentApps(Db, E);
        public LcaSubsystems Subsystems => new LcaSubsystems(Db, E, () => E.Elements("Subsystem"));
        public LcaTemplateLibrary TemplateLibrary => new LcaTemplateLibrary(Db, E);

        internal LcaAppDevice FindDevice(string name) =>
            E.Descendants("AppDevice").Where(d => (string)d.Attribute("Name") == name)
             .Select(d => Db.Wrap(d, x => new LcaAppDevice(Db, x))).FirstOrDefault();
    }

    public class LcaSystems : LcaCollection<LcaSystem>
    {
        internal LcaSystems(LnsDatabase db, XElement network) : base(db, network, () => network.Elements("System"), e => new LcaSystem(db, e)) { }
    }

    public class LcaSubsystem : LcaDbObject
    {
        internal LcaSubsystem(LnsDatabase db, XElement e) : base(db, e) { }

        /// <summary>Names of the subsystem and the subsystems above it, outermost first.</summary>
        public string Path => string.Join("/", E.AncestorsAndSelf("Subsystem").Reverse().Select(s => (string)s.Attribute("Name")));
        public LcaSubsystems Subsystems => new LcaSubsystems(Db, E, () => E.Elements("Subsystem"));
        public LcaAppDevices AppDevices => new LcaAppDevices(Db, E);
    }

    public class LcaSubsystems : LcaCollection<LcaSubsystem>
    {
        internal LcaSubsystems(LnsDatabase db, XElement owner, Func<IEnumerable<XElement>> source) : base(db, owner, source, e => new LcaSubsystem(db, e)) { }
    }

    public class LcaAppDevices : LcaCollection<LcaAppDevice>
    {
        internal LcaAppDevices(LnsDatabase db, XElement subsystem) : base(db, subsystem, () => subsystem.Elements("AppDevice"), e => new LcaAppDevice(db, e)) { }
    }

    public interface ILcaAppDevice
    {
        string Name { get; set; }
        int Handle { get; }
        string ProgramId { get; }
        int State { get; }
    }

    public class LcaAppDevice : LcaDbObject, ILcaAppDevice
    {
        internal LcaAppDevice(LnsDatabase db, XElement e) : base(db, e) { }

        public string ProgramId => Get("ProgramId");
        public string NeuronId => Get("NeuronId");
        public int State => GetInt("State");
        public LcaInterface Interface => LcaInterface.Of(Db, E);
        public LcaSubsystems Subsystems => new LcaSubsystems(Db, E, () => E.Ancestors("Subsystem").Take(1));
    }

    /// <summary>The interface of a device or a device template.</summary>
    public class LcaInterface : LcaDbObject
    {
        internal LcaInterface(LnsDatabase db, XElement e) : base(db, e) { }

        internal static LcaInterface Of(LnsDatabase db, XElement owner)
        {
            var e = owner.Element("Interface");
            if (e == null) { e = new XElement("Interface"); owner.Add(e); }
            return db.Wrap(e, x => new LcaInterface(db, x));
        }

        public LcaNetworkVariables NetworkVariables => new LcaNetworkVariables(Db, E, () => E.Elements("NetworkVariable"), null);
        public LcaLonMarkObjects LonMarkObjects => new LcaLonMarkObjects(Db, E);
        public LcaConfigProperties ConfigProperties => new LcaConfigProperties(Db, E);
    }

    public interface ILcaLonMarkObject
    {
        string Name { get; set; }
    }

    public class LcaLonMarkObject : LcaDbObject, ILcaLonMarkObject
    {
        internal LcaLonMarkObject(LnsDatabase db, XElement e) : base(db, e) { }

        public int Index => GetInt("Index");

        /// <summary>The object's members, reached by ItemByIndex with their member number (1 for the first).</summary>
        public LcaNetworkVariables NetworkVariables =>
            new LcaNetworkVariables(Db, E, () => E.Elements("Member").Select(m => E.Parent.Elements("NetworkVariable")
                .FirstOrDefault(nv => (int?)nv.Attribute("Index") == (int?)m.Attribute("Index"))).Where(nv => nv != null),
                (nv, position) => position + 1);

        public LcaConfigProperties ConfigProperties => new LcaConfigProperties(Db, E);
        public LcaComponentApps ComponentApps => new LcaComponentApps(Db, E);
    }

    public class LcaLonMarkObjects : LcaCollection<LcaLonMarkObject>
    {
        internal LcaLonMarkObjects(LnsDatabase db, XElement iface) : base(db, iface, () => iface.Elements("LonMarkObject"), e => new LcaLonMarkObject(db, e)) { }
    }

    public interface ILcaNetworkVariable
    {
        short SnvtId { get; set; }
        bool SnvtTypeIsModifiable { get; }
    }

    public class LcaNetworkVariable : LcaDbObject, ILcaNetworkVariable
    {
        internal LcaNetworkVariable(LnsDatabase db, XElement e) : base(db, e) { }

        public int Index => GetInt("Index");
        public string ProgrammaticName => Get("ProgrammaticName") ?? Name;
        public bool SnvtTypeIsModifiable => (bool?)E.Attribute("SnvtTypeIsModifiable") ?? false;

        public short SnvtId
        {
            get => (short)GetInt("SnvtId");
            set
            {
                if (!SnvtTypeIsModifiable) throw new COMException("The type of " + Name + " can't be changed");
                Set("SnvtId", value);
            }
        }

        public LcaAppDevice AppDevice
        {
            get
            {
                var device = E.Ancestors("AppDevice").FirstOrDefault();
                return device == null ? null : Db.Wrap(device, d => new LcaAppDevice(Db, d));
            }
        }

        /// <summary>The display format; DsSaveOptions stores it.</summary>
        public string DsFormatType { get => dsFormatType ?? Get("DsFormatType"); set => dsFormatType = value; }
        string dsFormatType;
        public void DsSaveOptions() { if (dsFormatType != null) Set("DsFormatType", dsFormatType); }

        public LcaConfigProperties ConfigProperties => new LcaConfigProperties(Db, E);
        public LcaNetworkVariables NVHubs => Bound("Hub");
        public LcaNetworkVariables NVTargets => Bound("Target");

        /// <summary>The bound network variables, named by device and network variable in the system.</summary>
        LcaNetworkVariables Bound(string kind)
        {
            var system = E.Ancestors("System").First();
            return new LcaNetworkVariables(Db, E, () => E.Elements(kind).Select(b =>
                system.Descendants("AppDevice").Where(d => (string)d.Attribute("Name") == (string)b.Attribute("Device"))
                      .SelectMany(d => d.Element("Interface")?.Elements("NetworkVariable") ?? Enumerable.Empty<XElement>())
                      .FirstOrDefault(nv => (string)nv.Attribute("Name") == (string)b.Attribute("Nv"))).Where(nv => nv != null), null);
        }

        /// <summary>
        /// The sourceOptions argument is ignored in this stub, so the value always comes from the
        /// database file. In LNS, sourceOptions chooses whether the value is read from the device
        /// or from the database.
        /// </summary>
        public LcaDataPoint GetDataPoint(int sourceOptions) => new LcaDataPoint(Db, E, 0, true);
    }

    public class LcaNetworkVariables : LcaCollection<LcaNetworkVariable>
    {
        internal LcaNetworkVariables(LnsDatabase db, XElement owner, Func<IEnumerable<XElement>> source, Func<XElement, int, int> key)
            : base(db, owner, source, e => new LcaNetworkVariable(db, e), key) { }
    }

    public interface ILcaConfigProperty
    {
        string Name { get; set; }
    }

    public class LcaConfigProperty : LcaDbObject, ILcaConfigProperty
    {
        internal LcaConfigProperty(LnsDatabase db, XElement e) : base(db, e) { }

        /// <summary>The data point of one element of the property (0 when it is no array).</summary>
        public LcaDataPoint GetDataPoint(int element, int sourceOptions)
        {
            var elements = E.Elements("Element").ToList();
            if (elements.Count > 0)
            {
                if (element < 0 || element >= elements.Count) throw LnsDatabase.NotFound(Name + "[" + element + "]");
                return new LcaDataPoint(Db, elements[element], element, false);
            }
            if (element != 0) throw LnsDatabase.NotFound(Name + "[" + element + "]");
            return new LcaDataPoint(Db, E, 0, false);
        }
    }

    public class LcaConfigProperties : LcaCollection<LcaConfigProperty>
    {
        internal LcaConfigProperties(LnsDatabase db, XElement owner) : base(db, owner, () => owner.Elements("ConfigProperty"), e => new LcaConfigProperty(db, e)) { }
    }

    public interface ILcaDataPoint
    {
        string FormattedValue { get; set; }
    }

    /// <summary>The value of a network variable or of one element of a configuration property.</summary>
    public class LcaDataPoint : ILcaDataPoint
    {
        readonly LnsDatabase db;
        readonly XElement e;
        readonly bool networkVariable;

        internal LcaDataPoint(LnsDatabase db, XElement e, int element, bool networkVariable)
        {
            this.db = db; this.e = e; this.networkVariable = networkVariable; Element = element;
        }

        public int Element { get; }

        public string FormattedValue
        {
            get => (string)e.Attribute("Value") ?? "";
            set
            {
                if (value == FormattedValue) return;
                db.Set(e, "Value", value);
                if (networkVariable) db.Server.NvChanged(e);
            }
        }
    }

    /// <summary>Error codes that the object server reports in its COMExceptions.</summary>
    public enum ObjectErrorEnum
    {
        LcaObjectErrorCodeObjectNotFound = unchecked((int)0x80040001),
        LcaObjectErrorCodeImportXifFileInvalid = unchecked((int)0x80040002),
        LcaObjectErrorCodeImportXfbFileInvalid = unchecked((int)0x80040003),
        LcaObjectErrorCodeDeviceTemplateWithSameProgramIdExists = unchecked((int)0x80040004),
        LcaNsInvalidSidataException = unchecked((int)0x80040005),
        LcaNsSizeOutOfLimitsException = unchecked((int)0x80040006),
    }

    public enum ConstClassIds : short
    {
        lcaClassIdObjectServer = 0,
        lcaClassIdNetwork = 1,
        lcaClassIdSystem = 3,
        lcaClassIdAppDevice = 7,
        lcaClassIdLonMarkObject = 28,
    }

    public enum ConstObjectChangeTypes : short
    {
        lcaObjectChangeAdded = 0,
        lcaObjectChangeDeleted = 1,
        lcaObjectChangeModified = 2,
    }

    public enum BooleanEnum : short
    {
        FALSE_ = 0,
        TRUE_ = 1,
    }
}
