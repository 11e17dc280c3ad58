namespace Evrilor.General;

/// <summary>
/// An entry of a combo box that Language fills: the value stored on the device and the text shown.
/// </summary>
public class ComboBoxItem
{
	private int mintValue;
	private string mstrText;

	public ComboBoxItem(int value, string text)
	{
		mintValue = value;
		mstrText = text;
	}

	public int Value
	{
		get { return mintValue; }
		set { mintValue = value; }
	}

	public override string ToString()
	{
		return mstrText;
	}
}
