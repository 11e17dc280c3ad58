// Stand-in for the LNS object server's monitor sets (Echelon.LNS.Interop): temporary monitor sets whose
// network variable monitor points raise the object server's OnNvMonitorPointUpdateEvent with the
// point's current value when enabled (initial fetch) and whenever that value changes. As the host
// does, the updates reach the thread that enabled the point through its message loop, after the call
// that enabled it. While a set is enabled it polls at its interval: values of the devices edited in
// the database file arrive as the devices' own changes (see LnsDatabase.Poll).
namespace Echelon.LNS.Interop
{
    using System.Collections.Generic;
    using System.Linq;
    using System.Threading;
    using System.Xml.Linq;

    public interface ILcaNvMonitorOptions
    {
        short GenerateInitialFetch { get; set; }
        int PollInterval { get; set; }
        short ReportByException { get; set; }
    }

    public class LcaNvMonitorOptions : ILcaNvMonitorOptions
    {
        public short GenerateInitialFetch { get; set; }
        public int PollInterval { get; set; }
        public short ReportByException { get; set; }

        internal LcaNvMonitorOptions Copy() => (LcaNvMonitorOptions)MemberwiseClone();
    }

    public interface ILcaMonitorSet
    {
        LcaNvMonitorOptions NvOptions { get; set; }
        LcaNvMonitorPoints NvMonitorPoints { get; }
        void Enable(bool enable);
    }

    public class LcaMonitorSet : ILcaMonitorSet
    {
        readonly LnsDatabase db;
        LcaNvMonitorOptions options = new LcaNvMonitorOptions();
        Timer poll;

        internal LcaMonitorSet(LnsDatabase db) { this.db = db; NvMonitorPoints = new LcaNvMonitorPoints(db, this); }

        internal bool Enabled { get; private set; }
        internal SynchronizationContext Context { get; private set; }

        /// <summary>A copy of the set's options; assign it back to change them.</summary>
        public LcaNvMonitorOptions NvOptions { get => options.Copy(); set => options = value.Copy(); }
        public LcaNvMonitorPoints NvMonitorPoints { get; }

        public void Disable() => Enable(false);

        public void Enable(bool enable)
        {
            Enabled = enable;
            poll?.Dispose();
            poll = null;
            if (!enable) return;
            Context = SynchronizationContext.Current;
            if (options.PollInterval > 0)
                poll = new Timer(_ => LcaObjectServer.Deliver(Context, db.Poll), null, options.PollInterval, options.PollInterval);
            foreach (var point in NvMonitorPoints.Points.ToList()) point.InitialFetch();
        }
    }

    public interface ILcaNvMonitorPoints
    {
        LcaNvMonitorPoint this[object index] { get; }
        int Count { get; }
    }

    public class LcaNvMonitorPoints : ILcaNvMonitorPoints, System.Collections.IEnumerable
    {
        readonly LnsDatabase db;
        readonly LcaMonitorSet set;
        internal readonly List<LcaNvMonitorPoint> Points = new List<LcaNvMonitorPoint>();

        internal LcaNvMonitorPoints(LnsDatabase db, LcaMonitorSet set) { this.db = db; this.set = set; }

        public int Count => Points.Count;

        public LcaNvMonitorPoint this[object index]
        {
            get
            {
                var point = index is string name ? Points.FirstOrDefault(p => p.Name == name)
                          : System.Convert.ToInt32(index) is int n && n >= 1 && n <= Points.Count ? Points[n - 1] : null;
                return point ?? throw LnsDatabase.NotFound(index);
            }
        }

        /// <summary>Adds a point that monitors the given network variable; options Nothing takes the set's.</summary>
        public LcaNvMonitorPoint Add(string name, object networkVariable, object options)
        {
            if (Points.Any(p => p.Name == name)) throw new System.Runtime.InteropServices.COMException("Monitor point " + name + " already exists");
            var point = new LcaNvMonitorPoint(db, set, name, (LcaNetworkVariable)networkVariable, options as LcaNvMonitorOptions);
            Points.Add(point);
            db.Server.MonitorPoints.Add(point);
            return point;
        }

        public void Remove(object index)
        {
            var point = this[index];
            Points.Remove(point);
            db.Server.MonitorPoints.Remove(point);
        }

        public System.Collections.IEnumerator GetEnumerator() => Points.GetEnumerator();
    }

    public interface ILcaNvMonitorPoint
    {
        object Tag { get; set; }
        void Enable(bool enable);
    }

    public class LcaNvMonitorPoint : ILcaNvMonitorPoint
    {
        readonly LnsDatabase db;
        readonly LcaMonitorSet set;
        readonly LcaNvMonitorOptions options;
        bool enabled;
        SynchronizationContext context;

        internal LcaNvMonitorPoint(LnsDatabase db, LcaMonitorSet set, string name, LcaNetworkVariable nv, LcaNvMonitorOptions options)
        {
            this.db = db; this.set = set; Name = name; NetworkVariable = nv; this.options = options?.Copy();
        }

        public string Name { get; }
        public object Tag { get; set; }
        public LcaNetworkVariable NetworkVariable { get; }
        public LcaDataPoint DataPoint => NetworkVariable.GetDataPoint(0);

        LcaNvMonitorOptions Options => options ?? set.NvOptions;

        /// <summary>The thread that enabled the point (or else its set) gets its updates.</summary>
        internal SynchronizationContext Context => context ?? set.Context;

        internal bool Active => enabled && set.Enabled;

        public void Enable(bool enable)
        {
            enabled = enable;
            if (enable) { context = SynchronizationContext.Current; InitialFetch(); }
        }

        internal void InitialFetch()
        {
            if (enabled && set.Enabled && Options.GenerateInitialFetch != 0) db.Server.RaiseUpdate(this);
        }

        internal bool Watches(XElement nv) => Active && NetworkVariable.E == nv;
    }
}
