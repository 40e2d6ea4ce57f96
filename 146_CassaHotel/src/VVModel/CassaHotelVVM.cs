/*
 * Holds the view model's CassaStorno entry, which starts null and raises no change notification
 * when set.
 */
using System.ComponentModel;
using Libreria;
using Controlli;
using System.Windows;
using CommunityToolkit.Mvvm.Input;
using LibreriaHotel;
using LibreriaHotel.HotelFD;
using CassaHotel.Model;

namespace CassaHotel.VVModel
{
   public partial class CassaHotelVVM : INotifyPropertyChanged
    {
        public Cassa CassaStorno { get; set; } = null;
    }
}
