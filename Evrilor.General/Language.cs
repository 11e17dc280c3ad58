namespace Evrilor.General;
using System;
using System.Windows.Forms;

/// <summary>
/// One language file (*.mlrf), read by Languages through XmlSerializer. Its Strings are keyed
/// "prefix.FormName.ControlName.Text" (and ".ToolTip"); a user control is keyed by its type name,
/// menu items and tree nodes by their names under their strip or tree, and the items of a combo
/// box are the keys "ComboBoxKey.Value".
/// </summary>
[Serializable]
public class Language
{
	private string mstrGUID;
	private byte mbytMajorRevision;
	private byte mbytMinorRevision;
	private int mintLCID;
	private string mstrEnglishName;
	private string mstrName;
	private bool mblnDefaultFlag;
	private Strings mclsStrings = new Strings();

	public string GUID
	{
		get { return mstrGUID; }
		set { mstrGUID = value; }
	}

	public byte MajorRevision
	{
		get { return mbytMajorRevision; }
		set { mbytMajorRevision = value; }
	}

	public byte MinorRevision
	{
		get { return mbytMinorRevision; }
		set { mbytMinorRevision = value; }
	}

	public int LCID
	{
		get { return mintLCID; }
		set { mintLCID = value; }
	}

	public string EnglishName
	{
		get { return mstrEnglishName; }
		set { mstrEnglishName = value; }
	}

	public string Name
	{
		get { return mstrName; }
		set { mstrName = value; }
	}

	public bool DefaultFlag
	{
		get { return mblnDefaultFlag; }
		set { mblnDefaultFlag = value; }
	}

	public Strings Strings
	{
		get { return mclsStrings; }
		set { mclsStrings = value; }
	}

	/// <summary>
	/// Puts the texts of the file onto a form and all its controls: prefix "DorveLio" reads
	/// "DorveLio.frmMain.Text", "DorveLio.frmMain.btnOk.Text" and so on.
	/// </summary>
	public void LoadLanguageToForm(Form form, string prefix, ToolTip toolTip)
	{
		LoadLanguageToControls(form, prefix + ".", toolTip);
	}

	/// <summary>
	/// A prefix ending in "." is followed by the control's key name; any other prefix is the
	/// control's whole key. Child controls and menu items follow under the control's key.
	/// Missing keys are skipped.
	/// </summary>
	public void LoadLanguageToControls(Control control, string prefix, ToolTip toolTip = null)
	{
		string strKey = prefix.EndsWith(".") ? prefix + KeyName(control) : prefix;

		SetText(strKey, text => control.Text = text, text => toolTip?.SetToolTip(control, text));

		if (control is ComboBox cboControl)
		{
			LoadComboBoxItems(cboControl, strKey + ".");
		}
		if (control is TreeView tvwControl)
		{
			LoadLanguageToNodes(tvwControl.Nodes, strKey + ".");
		}
		if (control is ToolStrip tsControl)
		{
			LoadLanguageToItems(tsControl.Items, strKey + ".");
		}
		if (control.ContextMenuStrip != null)
		{
			LoadLanguageToItems(control.ContextMenuStrip.Items, strKey + ".");
		}
		foreach (Control child in control.Controls)
		{
			LoadLanguageToControls(child, strKey + ".", toolTip);
		}
	}

	private void LoadLanguageToItems(ToolStripItemCollection items, string prefix)
	{
		foreach (ToolStripItem item in items)
		{
			string strKey = prefix + item.Name;
			SetText(strKey, text => item.Text = text, text => item.ToolTipText = text);
			if (item is ToolStripDropDownItem ddItem)
			{
				LoadLanguageToItems(ddItem.DropDownItems, strKey + ".");
			}
		}
	}

	private void LoadLanguageToNodes(TreeNodeCollection nodes, string prefix)
	{
		foreach (TreeNode node in nodes)
		{
			string strKey = prefix + node.Name;
			SetText(strKey, text => node.Text = text, text => node.ToolTipText = text);
			LoadLanguageToNodes(node.Nodes, strKey + ".");
		}
	}

	/// <summary>
	/// Fills the combo box from the keys prefix + an integer value, in file order; the list
	/// stays as it is where the file holds none.
	/// </summary>
	private void LoadComboBoxItems(ComboBox comboBox, string prefix)
	{
		bool blnCleared = false;
		foreach (StringResource strRes in mclsStrings)
		{
			if (strRes.Key.StartsWith(prefix) && int.TryParse(strRes.Key.Substring(prefix.Length), out int intValue))
			{
				if (!blnCleared)
				{
					comboBox.Items.Clear();
					blnCleared = true;
				}
				comboBox.Items.Add(new ComboBoxItem(intValue, strRes.FormattedControlText()));
			}
		}
	}

	private void SetText(string key, Action<string> setText, Action<string> setToolTip)
	{
		if (mclsStrings.Contains(key + ".Text"))
		{
			setText(mclsStrings[key + ".Text"].FormattedControlText());
		}
		if (mclsStrings.Contains(key + ".ToolTip"))
		{
			setToolTip(mclsStrings[key + ".ToolTip"].FormattedControlText());
		}
	}

	private static string KeyName(Control control)
	{
		return control is UserControl ? control.GetType().Name : control.Name;
	}
}
