// Stand-in for the LonWorks tool xif32bin.exe: "xif32bin <file.xif> <file.xfb>" turns a device interface
// file into the .xfb that the LNS stand-in's LcaDeviceTemplate.Import reads: the program id from the
// .xif's fifth line and its network variables from its "VAR <name> <index> ..." lines.
namespace Xif32Bin
{
    using System;
    using System.IO;
    using System.Linq;
    using System.Xml.Linq;

    static class Program
    {
        static string Local(string path) => path.Replace('\\', Path.DirectorySeparatorChar);

        static int Main(string[] args)
        {
            if (args.Length < 1) { Console.Error.WriteLine("usage: xif32bin <file.xif> [<file.xfb>]"); return 2; }
            string xif = Local(args[0]);
            string xfb = args.Length > 1 ? Local(args[1]) : Path.ChangeExtension(xif, ".xfb");
            string[] lines;
            try { lines = File.ReadAllLines(xif); }
            catch (Exception ex) { Console.Error.WriteLine(ex.Message); return 1; }
            if (lines.Length < 5) { Console.Error.WriteLine(xif + ": no program id"); return 1; }

            string programId = new string(lines[4].Take(23).Where(c => c != ':').ToArray()).Trim();
            var nvs = lines.Select(l => l.Split(new[] { ' ', '\t' }, StringSplitOptions.RemoveEmptyEntries))
                           .Where(f => f.Length >= 3 && f[0] == "VAR")
                           .Select(f => new XElement("NetworkVariable", new XAttribute("Name", f[1]), new XAttribute("Index", f[2])));
            new XElement("Xfb", new XAttribute("ProgramId", programId), new XElement("Interface", nvs)).Save(xfb);
            return 0;
        }
    }
}
