/*
 * Makes an empty string convert to null instead of staying an empty string. Null, non-empty text
 * and non-string input are all passed to the base StringConverter.
 */
using System.ComponentModel;
using System.Globalization;

namespace EvteRio.Windows.iGridLib.Printing
{
    internal class iGStringConverter : StringConverter
    {
        public override object ConvertFrom(ITypeDescriptorContext context, CultureInfo culture, object value)
        {
            string valueStr = value as string;
            if (valueStr != null && valueStr.Length == 0)
            {
                return null;
            }
            return base.ConvertFrom(context, culture, value);
        }   
    }
}
