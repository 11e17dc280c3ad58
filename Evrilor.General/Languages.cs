namespace Evrilor.General;
using Microsoft.VisualBasic;
using System;
using System.Collections;
using System.IO;
using System.Xml.Serialization;

/// <summary>
/// Sorted list of loaded Language objects, keyed by EnglishName. Each constructor call rebuilds the
/// shared LCID list in modMain.
/// </summary>
public class Languages : SortedList
{

	private string mstrGUID;
	private byte mbytMajorRevision;
	private byte mbytMinorRevision;
	private string mstrFolderPath;
	private string mstrFileExtension;

	public Languages()
	{
		// Rebuilds the shared LCID list before any load, because LoadLanguage checks every file
		// against it. A second Languages instance replaces the list for all instances.
		modMain.InitializeLCIDlist();
	}

	public string GUID
	{
		get
		{
			return mstrGUID;
		}
		set
		{
			mstrGUID = value;
		}
	}

	public byte MajorRevision
	{
		get
		{
			return mbytMajorRevision;
		}
		set
		{
			mbytMajorRevision = value;
		}
	}

	public byte MinorRevision
	{
		get
		{
			return mbytMinorRevision;
		}
		set
		{
			mbytMinorRevision = value;
		}
	}

	public string FolderPath
	{
		get
		{
			return mstrFolderPath;
		}
		set
		{
			mstrFolderPath = value;
		}
	}

	public string FileExtension
	{
		get
		{
			return mstrFileExtension;
		}
		set
		{
			mstrFileExtension = value;
		}
	}

	/// <summary>
	/// The value is cast on read, so an entry stored through the base indexer that is not a
	/// Language throws InvalidCastException here.
	/// </summary>
	new public Language this[string key]
	{
		get
		{
			return (Language)base[key];
		}
		set
		{
			base[key] = value;
		}
	}

	/// <summary>
	/// Clears the collection first, so a failed load never leaves earlier languages behind. Returns
	/// true only if at least one file was accepted, and false if the folder is missing, the path is
	/// invalid or no extension is set.
	/// </summary>
	public bool LoadLanguages()
	{
		bool nReturnVal = false;
		DirectoryInfo com_LangFolder = null;
		FileInfo[] com_FileList = null;

		this.Clear();

		try
		{
			// A null or malformed folder path throws here and is reported as false.
			com_LangFolder = new DirectoryInfo(this.mstrFolderPath);
		}
		catch (Exception ex)
		{
			return false;
		}

		if (!(com_LangFolder.Exists))
		{
			return false;
		}

		// Without an extension the search pattern would become "*." instead of matching the
		// language files.
		if (string.IsNullOrEmpty(this.mstrFileExtension))
		{
			return false;
		}

		//'Get all files in the directory
		com_FileList = com_LangFolder.GetFiles("*." + this.mstrFileExtension);

		foreach (FileInfo com_File in com_FileList)
		{
			// A rejected or unreadable file does not stop the loop, and the remaining files are
			// still tried.
			if ((LoadLanguage(com_File.FullName) == true))
			{
				//Returns 'True' if at least one valid language has been found.
				nReturnVal = true;
			}
		}

		return nReturnVal;

	}

	/// <summary>
	/// A file is added only when its GUID matches, its revision is at least the required one, its
	/// LCID is in the list and its EnglishName is not already present.
	/// </summary>
	private bool LoadLanguage(string file)
	{
		Language com_lang = null;
		StreamReader com_sr = default(StreamReader);
		com_sr = null;
		com_lang = null;

		//Create a XML serializer for object deserialization - read does not require a specific version
		XmlSerializer com_serializer = new XmlSerializer(typeof(Language));

		try
		{
			//Open file for reading
			com_sr = new StreamReader(file);

			//Deserialize object
			com_lang = (Language)com_serializer.Deserialize(com_sr);

		}
		catch (Exception ex)
		{
			Interaction.MsgBox(ex.ToString(), Constants.vbOKOnly);
			return false;
		}

		//Close file
		com_sr.Close();

		//Check for correct GUID
		if ((com_lang.GUID ?? "") != (this.mstrGUID ?? ""))
		{
			// Null and empty GUIDs count as equal. Otherwise the comparison is ordinal and
			// case-sensitive.
			return false;
		}

		//Check for valid revision 
		if (com_lang.MajorRevision < this.mbytMajorRevision)
		{
			return false;
		}
		// The minor revision matters only when the majors are equal. For a required 2.5, a file at
		// 3.0 or 2.5 is accepted and one at 2.4 is rejected.
		if (com_lang.MajorRevision == this.mbytMajorRevision && com_lang.MinorRevision < this.mbytMinorRevision)
		{
			return false;
		}

		//Check if the LCID is valid
		if (modMain.gclsLCIDlist.Contains(modMain.gconLCIDlistPrefix + com_lang.LCID) == false)
		{
			// The lookup key is the prefix followed by the decimal LCID, so LCID 1033 is looked up
			// as "LCID#1033".
			return false;
		}

		//Now everything should be valid... add language!
		try
		{
			//Add language to keyed collection
			this.Add(com_lang.EnglishName, com_lang);
		}
		catch (Exception ex)
		{
			// SortedList.Add throws on a duplicate EnglishName. The later file with the same name
			// is reported and not added.
			Interaction.MsgBox(ex.ToString(), Constants.vbOKOnly);
			return false;
		}

		return true;

	}

	/// <summary>
	/// Creates or overwrites the file. Errors are returned as false without any message, unlike
	/// loading.
	/// </summary>
	public bool SaveLanguage(string file, ref Language language)
	{
		StreamWriter com_sw = default(StreamWriter);
		com_sw = null;

		//Create a XML serializer for object serialization - version must be known to the object itself
		XmlSerializer com_serializer = new XmlSerializer(typeof(Language));

		try
		{
			//Open file for writing
			com_sw = new StreamWriter(file);

			//Serialize object
			com_serializer.Serialize(com_sw, language);
			com_sw.Flush();

			//Close file
			com_sw.Close();

		}
		catch (Exception ex)
		{
			return false;
		}

		return true;

	}

}
