// Stand-in for the LNS plug-in framework (Echelon.LNS.Plugin) and for the network tool that activates
// plug-ins. PluginServerBase.StartPluginServer with no arguments calls RunStandalone; with the arguments
// "<database file> <device name> [<network name>]" it does the network tool's part: it creates the
// plug-in object, sets its network, hands it the device as an action with command 13 on class 7 and
// runs until the plug-in's window closes.
namespace Echelon.LNS.Plugin
{
    using System;
    using System.Collections.Generic;
    using System.Diagnostics;
    using System.Linq;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using Echelon.LNS.Interop;
    using Microsoft.Win32;

    public enum Feature
    {
        NotImplemented = 0,
        Implemented = 1,
    }

    public enum ComponentAppScope
    {
        NetworkManagement = 0,
        AllAppsInObjectserver = 1,
        AllAppsInSystem = 2,
        AppsInTemplate = 3,
        AppsInTm2000Map = 4,
        LonMarkInternal = 5,
    }

    public enum EnumCommandIds
    {
        Configure = 13,
    }

    public enum EnumClassIds
    {
        AppDevice = 7,
        LonMarkObject = 28,
    }

    /// <summary>The object server as the plug-in framework hands it to a plug-in.</summary>
    public class LcaClass : LcaObjectServer
    {
        public LcaClass() { }
        public LcaClass(string databaseFile) : base(databaseFile) { }
    }

    public class PluginInfo
    {
        public PluginInfo(string pluginName, string description, string lcaVersion, string manufacturerName, string name,
                          ComponentAppScope scope, string version, Feature multiObject, Feature singleInstance, Feature prelaunch)
        {
            PluginName = pluginName; Description = description; LcaVersion = lcaVersion; ManufacturerName = manufacturerName;
            Name = name; Scope = scope; Version = version; MultiObject = multiObject; SingleInstance = singleInstance; Prelaunch = prelaunch;
        }

        public string PluginName { get; }
        public string Description { get; }
        public string LcaVersion { get; }
        public string ManufacturerName { get; }
        public string Name { get; }
        public ComponentAppScope Scope { get; }
        public string Version { get; }
        public Feature MultiObject { get; }
        public Feature SingleInstance { get; }
        public Feature Prelaunch { get; }
    }

    public class PluginCommand
    {
        public PluginCommand(string name, string description, EnumCommandIds commandId, EnumClassIds componentClassId,
                             bool defaultAppFlag, ComponentAppScope scope)
            : this(name, description, commandId, componentClassId, defaultAppFlag, scope, null, null) { }

        public PluginCommand(string name, string description, EnumCommandIds commandId, EnumClassIds componentClassId,
                             bool defaultAppFlag, ComponentAppScope scope, string programId, string deviceTemplateName)
        {
            Name = name; Description = description; CommandId = commandId; ComponentClassId = componentClassId;
            DefaultAppFlag = defaultAppFlag; Scope = scope; ProgramId = programId; DeviceTemplateName = deviceTemplateName;
        }

        public string Name { get; }
        public string Description { get; }
        public EnumCommandIds CommandId { get; }
        public EnumClassIds ComponentClassId { get; }
        public bool DefaultAppFlag { get; }
        public ComponentAppScope Scope { get; }
        public string ProgramId { get; }
        public string DeviceTemplateName { get; }
    }

    /// <summary>One command the network tool sent for one object.</summary>
    public class PluginAction
    {
        public PluginAction(EnumCommandIds commandId, EnumClassIds componentClassId, string objectName, object lcaObject)
        {
            CommandId = commandId; ComponentClassId = componentClassId; ObjectName = objectName; LcaObject = lcaObject;
        }

        public EnumCommandIds CommandId { get; }
        public EnumClassIds ComponentClassId { get; }
        public string ObjectName { get; }
        public object LcaObject { get; }
    }

    /// <summary>Base of a plug-in's main window.</summary>
    public class PluginFormBase : Form
    {
        /// <summary>Called when the window is first shown, once the plug-in has been activated.</summary>
        protected virtual void ActivatePlugin() { }

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            ActivatePlugin();
        }
    }

    public abstract class PluginObjectBase
    {
        LcaClass lca;
        string networkName;

        public List<PluginAction> Actions { get; } = new List<PluginAction>();
        public Form PluginForm { get; set; }

        /// <summary>The object server, opened on the database named by LNS_DATABASE when first asked for.</summary>
        public LcaClass Lca
        {
            get { if (lca == null) { lca = new LcaClass(); lca.Open(); } return lca; }
            set => lca = value;
        }

        public abstract void ActivatePlugin();

        public abstract PluginCommand[] PluginCommands { get; }

        /// <summary>The PluginInfo that the plug-in's class gives in its shared PluginInfo property.</summary>
        PluginInfo Info => (PluginInfo)GetType().GetProperty("PluginInfo", BindingFlags.Public | BindingFlags.Static | BindingFlags.FlattenHierarchy)?.GetValue(null);

        public virtual string LcaVersion => Info?.LcaVersion;
        public virtual string ManufacturerID => null;
        public virtual string ManufacturerName => Info?.ManufacturerName;
        public virtual string Name => Info?.Name;
        public virtual string Version => Info?.Version;

        public virtual int Height { get; set; }
        public virtual int Left { get; set; }
        public virtual int Top { get; set; }
        public virtual int Width { get; set; }
        public virtual bool Minimized { get; set; }
        public virtual string NetworkInterfaceName { get; set; }
        public virtual int Options { get; set; }
        public virtual bool Remote { get; set; }
        public virtual int RemoteTransport { get; set; }
        public virtual string UserName { get; set; }
        public virtual string UserPrivileges { get; set; }
        public virtual int UserSubsystem { get; set; }

        public virtual bool Visible
        {
            get => PluginForm != null && PluginForm.Visible;
            set { if (PluginForm != null) PluginForm.Visible = value; }
        }

        /// <summary>Opens the named network and its first system on the object server.</summary>
        public virtual string NetworkName
        {
            get => networkName;
            set
            {
                networkName = value;
                LcaNetwork network = Lca.Networks[value];
                network.Open();
                network.Systems[1].Open();
            }
        }

        /// <summary>Carries out a command on the named object of the open system, as the network tool does.</summary>
        public virtual void SendCommand(EnumCommandIds commandId, EnumClassIds classId, string objectName)
        {
            object target = null;
            if (classId == EnumClassIds.AppDevice)
                target = Lca.System?.FindDevice(objectName) ?? throw new COMException("Device not found: " + objectName, (int)ObjectErrorEnum.LcaObjectErrorCodeObjectNotFound);
            Actions.Clear();
            Actions.Add(new PluginAction(commandId, classId, objectName, target));
            ActivatePlugin();
        }

        /// <summary>The component applications a command is registered in: those of the object server or the open system.</summary>
        protected internal virtual LcaComponentApps PreRegisterPluginCommand(PluginCommand plugInCommand) => ScopeApps(plugInCommand);

        protected internal virtual LcaComponentApps PreUnregisterPluginCommand(PluginCommand plugInCommand) => ScopeApps(plugInCommand);

        LcaComponentApps ScopeApps(PluginCommand command)
        {
            if (command.Scope == ComponentAppScope.AllAppsInObjectserver) return Lca.ComponentApps;
            if (command.Scope == ComponentAppScope.AllAppsInSystem) return Lca.System?.ComponentApps;
            return null;
        }

        internal static string ProgIdOf(Type type) =>
            type.GetCustomAttributes(typeof(ProgIdAttribute), false).Cast<ProgIdAttribute>().FirstOrDefault()?.Value ?? type.FullName;

        /// <summary>Records the class's ProgId and Guid in the registry (HKCU\Software\Classes).</summary>
        public static void RegisterClass(Type tClass)
        {
            // Only the ProgId and CLSID keys are written, under HKCU. Unlike a COM registration,
            // no server path is recorded, so COM can't create the class from these entries.
            string progId = ProgIdOf(tClass), clsid = tClass.GUID.ToString("B").ToUpperInvariant();
            using (var key = Registry.CurrentUser.CreateSubKey(@"Software\Classes\" + progId + @"\CLSID")) key.SetValue("", clsid);
            using (var key = Registry.CurrentUser.CreateSubKey(@"Software\Classes\CLSID\" + clsid))
            {
                key.SetValue("", tClass.FullName);
                using (var sub = key.CreateSubKey("ProgId")) sub.SetValue("", progId);
            }
        }

        public static void UnregisterClass(Type tClass)
        {
            Registry.CurrentUser.DeleteSubKeyTree(@"Software\Classes\" + ProgIdOf(tClass), false);
            Registry.CurrentUser.DeleteSubKeyTree(@"Software\Classes\CLSID\" + tClass.GUID.ToString("B").ToUpperInvariant(), false);
        }
    }

    public class PluginServerBase
    {
        public static TraceSource PlugInTrace = new TraceSource("Echelon.LNS.Plugin");

        Type[] initializers = new Type[0];

        protected virtual void RunStandalone() { }

        public void StartPluginServer(string[] args, Type[] initializers)
        {
            this.initializers = initializers ?? new Type[0];
            if (args == null || args.Length == 0) { RunStandalone(); return; }

            Environment.SetEnvironmentVariable(LnsDatabase.Variable, args[0]);
            // A network tool activates a plug-in only on a device that its database holds.
            var networks = new LcaObjectServer(args[0]).Networks.Items;
            var network = args.Length > 2 ? networks.FirstOrDefault(n => n.Name == args[2]) : networks.FirstOrDefault();
            if (args.Length < 2 || network == null || !network.E.Descendants("AppDevice").Any(d => (string)d.Attribute("Name") == args[1]))
            {
                Console.Error.WriteLine("No device \"" + (args.Length > 1 ? args[1] : "") + "\" in the network of " + args[0] + ": the plug-in is not activated.");
                Environment.ExitCode = 1;
                return;
            }
            var plugin = (PluginObjectBase)Activator.CreateInstance(this.initializers[0]);
            plugin.NetworkName = network.Name;
            plugin.SendCommand(EnumCommandIds.Configure, EnumClassIds.AppDevice, args[1]);
            if (plugin.PluginForm != null && !plugin.PluginForm.IsDisposed) Application.Run(plugin.PluginForm);
        }

        public bool RegisterCOM() => ForEachClass(PluginObjectBase.RegisterClass);

        public bool UnregisterCOM() => ForEachClass(PluginObjectBase.UnregisterClass);

        bool ForEachClass(Action<Type> action)
        {
            try { foreach (var t in initializers) action(t); return initializers.Length > 0; }
            catch (Exception ex) { PlugInTrace.TraceEvent(TraceEventType.Error, 0, ex.Message); return false; }
        }

        /// <summary>Adds each plug-in command's component application; returns how many commands were handled.</summary>
        public int RegisterPlugIns() => ForEachCommand((plugin, command, type) =>
        {
            var apps = plugin.PreRegisterPluginCommand(command);
            if (apps == null) return;
            string server = PluginObjectBase.ProgIdOf(type);
            var app = apps.Items.FirstOrDefault(a => Matches(a, server, command)) ?? apps.Add(command.Name, server, (int)command.ComponentClassId);
            app.CommandId = (int)command.CommandId;
            app.Description = command.Description;
            app.DefaultAppFlag = command.DefaultAppFlag;
        });

        public int UnregisterPlugIns() => ForEachCommand((plugin, command, type) =>
        {
            var apps = plugin.PreUnregisterPluginCommand(command);
            var app = apps?.Items.FirstOrDefault(a => Matches(a, PluginObjectBase.ProgIdOf(type), command));
            if (app != null) apps.Remove(app.Name);
        });

        static bool Matches(LcaComponentApp app, string server, PluginCommand command) =>
            app.RegisteredServer == server && app.CommandId == (int)command.CommandId && app.ComponentClassId == (int)command.ComponentClassId;

        int ForEachCommand(Action<PluginObjectBase, PluginCommand, Type> action)
        {
            int handled = 0;
            foreach (var type in initializers)
            {
                try
                {
                    var plugin = (PluginObjectBase)Activator.CreateInstance(type);
                    if (plugin.Lca.Network == null) { var network = plugin.Lca.Networks[1]; network.Open(); network.Systems[1].Open(); }
                    foreach (var command in plugin.PluginCommands)
                    {
                        try { action(plugin, command, type); handled++; }
                        catch (Exception ex) { PlugInTrace.TraceEvent(TraceEventType.Error, 0, command.Name + ": " + ex.Message); }
                    }
                }
                catch (Exception ex) { PlugInTrace.TraceEvent(TraceEventType.Error, 0, type.Name + ": " + ex.Message); }
            }
            return handled;
        }
    }
}
