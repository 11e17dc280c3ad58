// Stand-in for the LNS object server's template library, component applications and format locales
// (Echelon.LNS.Interop), kept in the database file (see Database.cs).
namespace Echelon.LNS.Interop
{
    using System.IO;
    using System.Linq;
    using System.Runtime.InteropServices;
    using System.Xml.Linq;

    /// <summary>
    /// Keeps device templates, component applications and format locales as elements of the
    /// database XML, under the element each collection is given as owner (a system's element for
    /// the template library). Each Add rejects a name already in its collection, appends a new
    /// element and saves through Db.Changed, which writes the file only while no transaction is
    /// open; items come back through Db.Wrap, so the same element always gives the same object.
    /// Properties read and write attributes, and a missing integer reads as 0. Import checks the
    /// .xif and .xfb files and rejects a program id held by another template in the same parent. It
    /// then swaps in the .xfb's Interface and sets ProgramId last, so that Set's save also writes
    /// the new interface.
    /// </summary>
    public enum LcaDeviceGroupCode
    {
        LcaDeviceGroupCodeUser = 0,
    }

    public class LcaTemplateLibrary
    {
        readonly LnsDatabase db;
        readonly XElement system;

        internal LcaTemplateLibrary(LnsDatabase db, XElement system) { this.db = db; this.system = system; }

        public LcaDeviceTemplates DeviceTemplates => new LcaDeviceTemplates(db, system);
    }

    public class LcaDeviceTemplates : LcaCollection<LcaDeviceTemplate>
    {
        internal LcaDeviceTemplates(LnsDatabase db, XElement system)
            : base(db, system, () => system.Elements("DeviceTemplate"), e => new LcaDeviceTemplate(db, e)) { }

        public LcaDeviceTemplate ItemByProgramId(string programId) =>
            Items.FirstOrDefault(t => t.ProgramId == programId) ?? throw LnsDatabase.NotFound(programId);

        public LcaDeviceTemplate Add(string name, LcaDeviceGroupCode groupCode)
        {
            if (Items.Any(t => t.Name == name)) throw new COMException("Device template " + name + " already exists");
            var e = new XElement("DeviceTemplate", new XAttribute("Name", name));
            Owner.Add(e);
            Db.Changed();
            return Db.Wrap(e, x => new LcaDeviceTemplate(Db, x));
        }

        public void Remove(object index)
        {
            this[index].E.Remove();
            Db.Changed();
        }
    }

    public class LcaDeviceTemplate : LcaDbObject
    {
        internal LcaDeviceTemplate(LnsDatabase db, XElement e) : base(db, e) { }

        public string ProgramId => Get("ProgramId");
        public LcaInterface Interface => LcaInterface.Of(Db, E);
        public LcaComponentApps ComponentApps => new LcaComponentApps(Db, E);

        /// <summary>
        /// Takes the program id and interface from the .xfb file beside the given .xif file (as written
        /// by xif32bin): an XML element Xfb with attribute ProgramId holding an Interface element.
        /// </summary>
        public void Import(string xifPath)
        {
            string xif = xifPath.Replace('\\', Path.DirectorySeparatorChar);
            if (!File.Exists(xif)) throw new COMException("Bad or missing .xif file " + xifPath, (int)ObjectErrorEnum.LcaObjectErrorCodeImportXifFileInvalid);
            XElement xfb;
            try { xfb = XElement.Load(Path.ChangeExtension(xif, ".xfb")); }
            catch (System.Exception ex) { throw new COMException("Bad or missing .xfb file: " + ex.Message, (int)ObjectErrorEnum.LcaObjectErrorCodeImportXfbFileInvalid); }
            string programId = (string)xfb.Attribute("ProgramId");
            if (xfb.Name != "Xfb" || string.IsNullOrEmpty(programId))
                throw new COMException("Bad .xfb file for " + xifPath, (int)ObjectErrorEnum.LcaObjectErrorCodeImportXfbFileInvalid);
            if (E.Parent.Elements("DeviceTemplate").Any(t => t != E && (string)t.Attribute("ProgramId") == programId))
                throw new COMException("A device template with program id " + programId + " exists",
                                       (int)ObjectErrorEnum.LcaObjectErrorCodeDeviceTemplateWithSameProgramIdExists);
            E.Element("Interface")?.Remove();
            E.Add(new XElement(xfb.Element("Interface") ?? new XElement("Interface")));
            Set("ProgramId", programId);
        }
    }

    public class LcaComponentApps : LcaCollection<LcaComponentApp>
    {
        internal LcaComponentApps(LnsDatabase db, XElement owner)
            : base(db, owner, () => owner.Elements("ComponentApp"), e => new LcaComponentApp(db, e)) { }

        public LcaComponentApp Add(string name, string registeredServer, int componentClassId)
        {
            if (Items.Any(a => a.Name == name)) throw new COMException("Component application " + name + " already exists");
            var e = new XElement("ComponentApp", new XAttribute("Name", name), new XAttribute("RegisteredServer", registeredServer),
                                 new XAttribute("ComponentClassId", componentClassId));
            Owner.Add(e);
            Db.Changed();
            return Db.Wrap(e, x => new LcaComponentApp(Db, x));
        }

        public void Remove(object index)
        {
            this[index].E.Remove();
            Db.Changed();
        }
    }

    public class LcaComponentApp : LcaDbObject
    {
        internal LcaComponentApp(LnsDatabase db, XElement e) : base(db, e) { }

        public string RegisteredServer => Get("RegisteredServer");
        public int ComponentClassId => GetInt("ComponentClassId");
        public int CommandId { get => GetInt("CommandId"); set => Set("CommandId", value); }
        public string Description { get => Get("Description"); set => Set("Description", value); }
        public string VersionNumber { get => Get("VersionNumber"); set => Set("VersionNumber", value); }
        public string ManufacturerId { get => Get("ManufacturerId"); set => Set("ManufacturerId", value); }
        public bool DefaultAppFlag { get => (bool?)E.Attribute("DefaultAppFlag") ?? false; set => Set("DefaultAppFlag", value); }
    }

    public class LcaFormatLocales : LcaCollection<LcaFormatLocale>
    {
        internal LcaFormatLocales(LnsDatabase db, XElement root)
            : base(db, root, () => root.Elements("FormatLocale"), e => new LcaFormatLocale(db, e)) { }

        public LcaFormatLocale Add(string name)
        {
            if (Items.Any(l => l.Name == name)) throw new COMException("Format locale " + name + " already exists");
            var e = new XElement("FormatLocale", new XAttribute("Name", name));
            Owner.Add(e);
            Db.Changed();
            return Db.Wrap(e, x => new LcaFormatLocale(Db, x));
        }
    }

    /// <summary>How values are formatted; kept in the database, the formatting itself is left to the values' text.</summary>
    public class LcaFormatLocale : LcaDbObject
    {
        internal LcaFormatLocale(LnsDatabase db, XElement e) : base(db, e) { }

        public string DateFormatSeparator { get => Get("DateFormatSeparator"); set => Set("DateFormatSeparator", value); }
        public int DateFormatSeparatorSource { get => GetInt("DateFormatSeparatorSource"); set => Set("DateFormatSeparatorSource", value); }
        public int DecimalPointCharacterSource { get => GetInt("DecimalPointCharacterSource"); set => Set("DecimalPointCharacterSource", value); }
        public int DoubleFloatPrecision { get => GetInt("DoubleFloatPrecision"); set => Set("DoubleFloatPrecision", value); }
        public int FallbackFormat { get => GetInt("FallbackFormat"); set => Set("FallbackFormat", value); }
        public int FloatPrecision { get => GetInt("FloatPrecision"); set => Set("FloatPrecision", value); }
        public string LanguageId { get => Get("LanguageId"); set => Set("LanguageId", value); }
        public int LanguageIdSource { get => GetInt("LanguageIdSource"); set => Set("LanguageIdSource", value); }
        public string ListSeparatorCharacter { get => Get("ListSeparatorCharacter"); set => Set("ListSeparatorCharacter", value); }
        public int ListSeparatorCharacterSource { get => GetInt("ListSeparatorCharacterSource"); set => Set("ListSeparatorCharacterSource", value); }
        public int MeasurementUnits { get => GetInt("MeasurementUnits"); set => Set("MeasurementUnits", value); }
        public int MeasurementUnitsSource { get => GetInt("MeasurementUnitsSource"); set => Set("MeasurementUnitsSource", value); }
        public string ShortDateFormat { get => Get("ShortDateFormat"); set => Set("ShortDateFormat", value); }
        public int ShortDateFormatSource { get => GetInt("ShortDateFormatSource"); set => Set("ShortDateFormatSource", value); }
        public string ShortTimeFormat { get => Get("ShortTimeFormat"); set => Set("ShortTimeFormat", value); }
        public int ShortTimeFormatSource { get => GetInt("ShortTimeFormatSource"); set => Set("ShortTimeFormatSource", value); }
        public string TimeFormatSeparator { get => Get("TimeFormatSeparator"); set => Set("TimeFormatSeparator", value); }
        public int TimeFormatSeparatorSource { get => GetInt("TimeFormatSeparatorSource"); set => Set("TimeFormatSeparatorSource", value); }
    }
}
