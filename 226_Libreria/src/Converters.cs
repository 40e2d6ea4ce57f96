/*
 * WPF value converters between text typed into input fields and int, date and time values. Convert
 * renders the bound value as text. ConvertBack parses what the user typed: empty input becomes
 * null or a default, and short runs of digits become full dates and times. Invalid dates and
 * out-of-range hours are reported in a message box titled with InfoGlobali.TitoloMessaggio.
 */
using System;
using System.Text.RegularExpressions;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Libreria
{
    public class NullableIntToString: IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return System.Convert.ToString(value);
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Empty text maps to null so a nullable int can be cleared; any other text goes to
            // Convert.ToInt32, which throws on non-numeric input.
            if (((string)value) == "")
                return null;
            else
                return System.Convert.ToInt32(value);
        }
    }
    public class IntToString : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return System.Convert.ToString(value);
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Same as NullableIntToString, except that clearing the field stores 0.
            if (((string)value) == "")
                return 0;
            else
                return System.Convert.ToInt32(value);
        }
    }
    public class DateTimeToString: IValueConverter
    { 
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return System.Convert.ToString(value);
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (((string)value) == "")
                return null;
            // Every non-digit is removed, so separators are optional; the digits that remain are
            // read as day, month, then year.
            string valore = Regex.Replace((string)value, @"[\D]", "");
            if (valore == "")
                return null;
            switch (valore.Length)
            {
                case 1:
                case 2:
                case 3:
                    MessageBox.Show("Data non valida", InfoGlobali.TitoloMessaggio);
                    return null;
                // Four digits are day then month, in year 2000.
                case 4:
                    try
                    {
                        return new DateTime(2000, int.Parse(valore.Substring(2, 2)), int.Parse(valore.Substring(0, 2)));
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("Data non valida", InfoGlobali.TitoloMessaggio);
                        return null;
                    }
                // Five or more digits: two for the day, two for the month, and the whole remaining
                // tail is added to 2000, so a tail of 05 gives year 2005.
                default:
                    try
                    {
                        // A day or month out of range makes the DateTime constructor throw, which
                        // is caught below.
                        int anno = 2000 + int.Parse(valore.Substring(4, valore.Length - 4));
                        return new DateTime(anno, int.Parse(valore.Substring(2, 2)), int.Parse(valore.Substring(0, 2)));
                    }
                    catch (Exception)
                    {
                        MessageBox.Show("Data non valida", InfoGlobali.TitoloMessaggio);
                        return null;
                    }
            }
        }
    }
    public class TimeSpanToString : IValueConverter
    {
        private Exception ex = new Exception("Ora non valida");

        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // A string ConverterParameter is used as a composite format such as "{0:hh\\:mm}" with
            // the binding culture; the text is also written to the console.
            if (parameter is string)
            {
                Console.WriteLine(string.Format(culture, (string)parameter, value));
                return string.Format(culture, (string)parameter, value);
            }
            else
            {
                return System.Convert.ToString(value);
            }
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            string valore = Regex.Replace((string)value, @"[\D]", "");
            // ConvertBack returns a string, not a TimeSpan: empty input becomes "00:00".
            if (valore == "")
                return "00:00";

            switch (valore.Length)
            {
                case 1:
                case 2:
                    // One or two digits are whole hours; since stripping removed any minus sign,
                    // only values over 24 are rejected, and 24 itself yields "1.00:00:00".
                    int valorepositivo = int.Parse(valore);
                    if (valorepositivo < 0 || valorepositivo > 24)
                    {
                        MessageBox.Show("Ora non valida", InfoGlobali.TitoloMessaggio);
                        return "00:00";
                    }
                    return new TimeSpan(int.Parse(valore), 0, 0).ToString();
                case 3:
                case 4:
                default:
                    // Three or more digits: the first two are hours and the rest minutes, e.g.
                    // "1230" gives "12:30:00" and "123" gives 12 h 3 min; minutes above 59 roll
                    // over into hours.
                    return new TimeSpan(int.Parse(valore.Substring(0, 2)), int.Parse(valore.Substring(2, valore.Length - 2)), 0).ToString();
            }
        }
    }
    public class NullableTimeSpanToString : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return System.Convert.ToString(value);
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            string valore = Regex.Replace((string)value, @"[\D]", "");
            // Same parsing as TimeSpanToString, except that empty or out-of-range input yields
            // null instead of "00:00".
            if (valore == "")
                return null;

            switch (valore.Length)
            {
                case 1:
                case 2:
                    int valorepositivo = int.Parse(valore);
                    if (valorepositivo < 0 || valorepositivo > 24)
                    {
                        MessageBox.Show("Ora non valida", InfoGlobali.TitoloMessaggio);
                        return null;
                    }
                    return new TimeSpan(int.Parse(valore), 0, 0).ToString();
                case 3:
                case 4:
                default:
                    return new TimeSpan(int.Parse(valore.Substring(0, 2)), int.Parse(valore.Substring(2, valore.Length - 2)), 0).ToString();
            }
        }
    }
}
