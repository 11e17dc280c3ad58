/*
 * Keeps StringResource items keyed by their Key, where a lookup miss yields a placeholder and
 * setting an existing key replaces it in place.
 */
namespace Evrilor.General;
using System;
using System.Collections.ObjectModel;

[Serializable]
public class Strings : KeyedCollection<string, StringResource>
{

	new public StringResource this[string key]
	{
		get
		{
			StringResource com_strRes = null;
			try
			{
				com_strRes = Dictionary[key];
			}
			catch (Exception ex)
			{
				// A missing key, such as "Save", gives text "LANGUAGE ERROR: Save".
				com_strRes = new StringResource("ERROR", "LANGUAGE ERROR: " + key, "LANGUAGE ERROR: " + key);
			}
			return com_strRes;
		}
		set
		{
			if (Contains(key))
			{
				SetItem(IndexOf(base[key]), value);
			}
			else
			{
				Add(value);
			}
		}
	}


	public void AddItem(string key, string text)
	{
		Add(new StringResource(key, text));
	}

	override protected string GetKeyForItem(StringResource item)
	{
		return item.Key;
	}

}
