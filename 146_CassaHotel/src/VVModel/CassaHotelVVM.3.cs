using CassaHotel.Model;
using Libreria;
using static System.Net.Mime.MediaTypeNames;
using System.Windows.Controls;
using Font = iTextSharp.text.Font;
using Image = System.Drawing.Image;
using LibMail;
using System.Windows.Media;

namespace CassaHotel.VVModel
{
   public partial class CassaHotelVVM
    {
    }
}
