/*
 * Holds one row linking a facility id to a code, an Esenzionitassasoggiorno object from the hotel
 * library and an enabled flag. Each setter stores the value and then raises change notification
 * through the inherited OnPropertyChanged. Unlike the sibling models, no IDataErrorInfo check is
 * done here.
 */
using Libreria;
using HotelModel = LibreriaHotel.Model;

#nullable disable
namespace StruttureRicettive.Model
{
    public class Struttureesenzionitassa : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get => id;
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private int idstrutturaricettiva;
        public int IdStrutturaRicettiva
        {
            get => idstrutturaricettiva;
            set { idstrutturaricettiva = value; OnPropertyChanged(nameof(IdStrutturaRicettiva)); }
        }


        private string codice;
        public string Codice
        {
            get => codice;
            set { codice = value; OnPropertyChanged(nameof(Codice)); }
        }

        /// <summary>
        /// Held alongside Codice; setting either one leaves the other unchanged, so the two can
        /// disagree unless both are set.
        /// </summary>
        private HotelModel.Esenzionitassasoggiorno esenzione;

        public HotelModel.Esenzionitassasoggiorno Esenzione
        {
            get => esenzione;
            set { esenzione = value; OnPropertyChanged(nameof(Esenzione)); }
        }

        private bool abilitata;
        public bool Abilitata
        {
            get => abilitata;
            set { abilitata = value; OnPropertyChanged(nameof(Abilitata)); }
        }



    }
}
