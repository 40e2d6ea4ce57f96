using Libreria; 
using CassaHotel.Model;
using System.Windows;

namespace CassaHotel.VVModel
{
   public partial class CassaHotelVVM
    {
    }

}
