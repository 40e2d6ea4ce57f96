/*
 * Bindable code row with a short Codice, a Descrizione, a byte Tipo and four sw flags, three of
 * them nullable so they can be left unset.
 */
using Libreria;
using System.ComponentModel;

namespace Contratti.Model
{
    public class PresenzeCodici : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string codice;
        private string descrizione;
        private bool swinputore;
        private bool? swstampalibrounico;
        private bool? swesclusioneggretribuiti;
        private bool? swesclusioneggfiscali;
        private byte tipo;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        [LunghezzaMax(4)]
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        [LunghezzaMax(30)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        /// <summary>
        /// Unlike the other three flags this one is a plain bool, so it starts false rather than
        /// null.
        /// </summary>
        public bool swInputOre { get { return swinputore; } set { swinputore = value; OnPropertyChanged("swInputOre"); } }
        public bool? swStampaLibroUnico { get { return swstampalibrounico; } set { swstampalibrounico = value; OnPropertyChanged("swStampaLibroUnico"); } }
        public bool? swEsclusioneGGRetribuiti { get { return swesclusioneggretribuiti; } set { swesclusioneggretribuiti = value; OnPropertyChanged("swEsclusioneGGRetribuiti"); } }
        public bool? swEsclusioneGGFiscali { get { return swesclusioneggfiscali; } set { swesclusioneggfiscali = value; OnPropertyChanged("swEsclusioneGGFiscali"); } }
        /// <summary>
        /// A byte, so Tipo holds only 0 to 255, unlike the string Tipo codes in the other models.
        /// </summary>
        public byte Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }
        public string Error => null;
        /// <summary>
        /// Never reports an error and sets IsValid to true on every call, so any column query marks
        /// the object valid whatever its field values, including an empty Codice.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string errore = null;
                return errore;
            }
        }

    }
}
