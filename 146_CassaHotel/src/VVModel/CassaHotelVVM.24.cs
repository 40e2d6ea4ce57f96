/*
 * Declares an empty part of the CassaHotelVVM partial class and a value converter that turns
 * charge codes into labels for display in bindings.
 */
using CassaHotel.Model;
using System;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using static System.Net.WebRequestMethods;

using FatturazioneElettronica.ContabilitaBusinessLogic;
using FatturazioneElettronica.ClasseFES10;
using System.Xml.Serialization;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using ClosedXML.Excel;
using System.Text.Json;
using System.Text.Unicode;
using System.Text.Encodings.Web;
using System.IO.Compression;
using System.Security.Cryptography;
using FatturazioneElettronica.ClasseFES1;
using FatturazioneElettronica.XSD;
using LibreriaModelStampe.Model.Classe;
namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM : INotifyPropertyChanged
    {
    }

    /// <summary>
    /// Maps the single-letter charge code to bridator display label: C customer, A on behalf of, T third
    /// parties.
    /// </summary>
    public class AddebitoConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // A null source gives null, so the bound target shows nothing. Any other value is
            // matched through its ToString.
            if (value == null) return null;
            string converted = string.Empty;
            switch (value.ToString())
            {
                case "C":
                    converted = "CLIENTE";
                    break;
                case "A":
                    converted = "PER CONTO DI";
                    break;
                case "T":
                    converted = "TERZI";
                    break;
            }
            // Codes other than the three listed, including lowercase ones, fall through to the
            // empty string; for example, "c" gives "".
            return converted;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Always returns null, so the converter supports display only, and an edited label
            // cannot be mapped back to its code.
            return null;
        }
    }
}
