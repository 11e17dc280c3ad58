// Stand-in for the Microsoft Scripting Runtime's FileSystemObject (COM, Windows only): the members
// that the Logger and FileFunctions call, doing the work with System.IO.
namespace Scripting
{
    using System;
    using System.IO;

    public class FileSystemObject
    {
        static string Local(string path) => path.Replace('\\', Path.DirectorySeparatorChar);

        public File GetFile(string filePath)
        {
            var info = new FileInfo(Local(filePath));
            if (!info.Exists) throw new FileNotFoundException("File not found", filePath);
            return new File(info);
        }

        /// <summary>True when the root of the given drive or path exists.</summary>
        public bool DriveExists(string driveSpec)
        {
            string root = Path.GetPathRoot(Local(driveSpec));
            return !string.IsNullOrEmpty(root) && Directory.Exists(root);
        }

        public bool FolderExists(string folderSpec) => Directory.Exists(Local(folderSpec));

        public Folder CreateFolder(string path)
        {
            if (Directory.Exists(Local(path))) throw new IOException("File already exists: " + path);
            return new Folder(Directory.CreateDirectory(Local(path)));
        }
    }

    /// <summary>The COM class name of the same object.</summary>
    public class FileSystemObjectClass : FileSystemObject { }

    public class Folder
    {
        readonly DirectoryInfo info;
        public Folder(DirectoryInfo info) { this.info = info; }
        public string Path => info.FullName;
    }

    public class File
    {
        readonly FileInfo info;
        public File(FileInfo info) { this.info = info; }
        public string Path => info.FullName;
        /// <summary>The 8.3 name; file systems here keep none, so the name itself.</summary>
        public string ShortName => info.Name;
        public object Size => info.Length;
        public DateTime DateCreated => info.CreationTime;
        public DateTime DateLastAccessed => info.LastAccessTime;
        public DateTime DateLastModified => info.LastWriteTime;
    }
}
