/*
 * Lets an empty Color round-trip as the word "Empty". Parsing that word in any letter case yields
 * Color.Empty, and converting an empty Color to string returns the word. All other values go to
 * the base ColorConverter.
 */
using System;
using System.ComponentModel;
using System.Globalization;

namespace EvteRio.Windows.iGridLib.Printing
{
    internal class iGColorEmptyAsEmptyConverter : System.Drawing.ColorConverter
    {
        public override object ConvertFrom(ITypeDescriptorContext context, CultureInfo culture, object value)
        {
            // Non-string input becomes null here, and null never compares equal to the word, so it
            // falls through to the base conversion.
            if (string.Compare(value as string, iGConvertersStrings.cEmpty, true) == 0)
            {
                return System.Drawing.Color.Empty;
            }
            return base.ConvertFrom(context, culture, value);
        }

        public override object ConvertTo(ITypeDescriptorContext context, CultureInfo culture, object value,
            Type destinationType)
        {
            if (destinationType == typeof(string) && value is System.Drawing.Color)
            {
                if (((System.Drawing.Color)value).IsEmpty)
                {
                    return iGConvertersStrings.cEmpty;
                }
            }
            return base.ConvertTo(context, culture, value, destinationType);
        }
    }
}
