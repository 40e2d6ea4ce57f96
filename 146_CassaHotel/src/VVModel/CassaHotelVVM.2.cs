using Controlli;
using Libreria;
using System.Windows.Controls;
using CassaHotel.Model;

namespace CassaHotel.VVModel
{
   public partial class CassaHotelVVM
    {
    }
}
