/*
 * Holds one meal type as a bindable model: each property setter stores the value and then calls
 * OnPropertyChanged with the property's name, so bound views refresh on every assignment, even
 * when the value is unchanged. Importo and the two sw flags are nullable, so null is a state of
 * its own, distinct from zero or false.
 */
using Libreria;
using System.ComponentModel.DataAnnotations;

#nullable disable

namespace TipologiaPasti.Model
{
    public class Tipologiapasti : ZENRELORModel
    {
        private int id;

        private string descrizione;

        private decimal? importo;

        private bool? swpastierogatiimporto;

        private bool? swtipologiahotel;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        [Libreria.LunghezzaMax(50)]
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? Importo
        {
            get => importo;
            set
            {
                importo = value;
                OnPropertyChanged(nameof(Importo));
            }
        }

        public bool? swPastiErogatiImporto
        {
            get => swpastierogatiimporto;
            set
            {
                swpastierogatiimporto = value;
                OnPropertyChanged(nameof(swPastiErogatiImporto));
            }
        }
        /// <summary>
        /// CanAggiornaTP in the view model compares this with == true, so null counts as not set,
        /// the same as false.
        /// </summary>
        public bool? swTipologiaHotel
        {
            get => swtipologiahotel;
            set
            {
                swtipologiahotel = value;
                OnPropertyChanged(nameof(swTipologiaHotel));
            }
        }
    }
}
