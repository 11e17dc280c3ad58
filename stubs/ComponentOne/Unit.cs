// Stand-in for ComponentOne's C1.C1Preview.Unit: a length with its unit, as the print settings keep the
// print margins ("25.4mm"). Read from and written to such strings through its type converter.
namespace C1.C1Preview
{
    using System;
    using System.ComponentModel;
    using System.Globalization;

    /// <summary>
    /// This stub knows only millimetres, centimetres, inches and points, while ComponentOne's Unit
    /// has more unit types; here, text with any other suffix throws a FormatException in Parse.
    /// </summary>
    public enum UnitTypeEnum { Mm, Cm, Inch, Point }

    [TypeConverter(typeof(UnitConverter))]
    public struct Unit
    {
        static readonly string[] Suffixes = { "mm", "cm", "in", "pt" };
        static readonly double[] MmPer = { 1.0, 10.0, 25.4, 25.4 / 72.0 };

        public Unit(double value, UnitTypeEnum units) { Value = value; Units = units; }

        public double Value { get; }
        public UnitTypeEnum Units { get; }

        /// <summary>The length in hundredths of an inch, the unit of WinForms' page margins.</summary>
        public int ToHundredthsOfInch() => (int)Math.Round(Value * MmPer[(int)Units] / 25.4 * 100.0);

        public static Unit Parse(string text)
        {
            text = (text ?? "").Trim();
            for (int i = 0; i < Suffixes.Length; i++)
                if (text.EndsWith(Suffixes[i], StringComparison.OrdinalIgnoreCase))
                    return new Unit(double.Parse(text.Substring(0, text.Length - Suffixes[i].Length), CultureInfo.InvariantCulture), (UnitTypeEnum)i);
            throw new FormatException("Not a length: " + text);
        }

        public override string ToString() => Value.ToString(CultureInfo.InvariantCulture) + Suffixes[(int)Units];
    }

    public class UnitConverter : TypeConverter
    {
        public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType) => sourceType == typeof(string) || base.CanConvertFrom(context, sourceType);
        public override bool CanConvertTo(ITypeDescriptorContext context, Type destinationType) => destinationType == typeof(string) || base.CanConvertTo(context, destinationType);
        public override object ConvertFrom(ITypeDescriptorContext context, CultureInfo culture, object value) => value is string s ? Unit.Parse(s) : base.ConvertFrom(context, culture, value);
        public override object ConvertTo(ITypeDescriptorContext context, CultureInfo culture, object value, Type destinationType) => destinationType == typeof(string) && value is Unit u ? u.ToString() : base.ConvertTo(context, culture, value, destinationType);
    }
}
