/*
 * Adds to the view model a loading-finished flag and a manual item, both raising PropertyChanged
 * when set so that bound views refresh. It also adds a current item that sends no notification.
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
        private bool switchCaricamentoTerminato = false;
        /// <summary>
        /// UCCassaHotel's double-click handler spins until this becomes true.
        /// </summary>
        public bool swCaricamentoTerminato
        {
            get
            {
                return switchCaricamentoTerminato;
            }
            set
            {
                switchCaricamentoTerminato = value;
                OnPropertyChanged("swCaricamentoTerminato");
            }
        }

        private Itemprenotazioni itemManuale { get; set; }
        public Itemprenotazioni ItemManuale
        {
            get
            {
                return itemManuale;
            }
            set
            {
                itemManuale = value;
                OnPropertyChanged("ItemManuale");
            }
        }
        /// <summary>
        /// Plain auto-property, so changes to it do not update bindings.
        /// </summary>
        public Itemprenotazioni ItemCorrente { get; set; }
    }
}
