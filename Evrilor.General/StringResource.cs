/*
 * Holds one keyed text entry plus an OrgText value; the two formatting methods return Text with
 * each ¶ marker turned into a line break, leaving the stored text unchanged.
 */
namespace Evrilor.General;
using Microsoft.VisualBasic;
using System;

public class StringResource
{
	private string mstrKey;
	private string mstrText;
	private string mstrOrgText;

	public string Key
	{
		get
		{
			return mstrKey;
		}
		set
		{
			mstrKey = value;
		}
	}

	public string Text
	{
		get
		{
			return mstrText;
		}
		set
		{
			mstrText = value;
		}
	}

	public string OrgText
	{
		get
		{
			return mstrOrgText;
		}
		set
		{
			mstrOrgText = value;
		}
	}

	public string FormattedText()
	{
		return Microsoft.VisualBasic.Strings.Replace(mstrText, "¶", "\r");
	}

	/// <summary>
	/// Uses CR LF rather than a bare CR, so "A¶B" becomes "A\r\nB".
	/// </summary>
	public string FormattedControlText()
	{
		return Microsoft.VisualBasic.Strings.Replace(mstrText, "¶", "\r\n");
	}

	public override string ToString()
	{
		return $"{mstrKey}: {mstrText}";
	}

	public StringResource(string Key, string Text, string OrgText)
	{
		mstrKey = Key;
		mstrText = Text;
		mstrOrgText = OrgText;
	}

	/// <summary>
	/// OrgText stays null with this overload.
	/// </summary>
	public StringResource(string Key, string Text)
	{
		mstrKey = Key;
		mstrText = Text;
	}

	public StringResource()
	{
	}
}
