/*
 * Bindable activity entry with an integer Id, a byte Codice and a text Descrizione. Each setter
 * stores its value, then raises OnPropertyChanged from the ZENRELORModel base with the property's
 * own name.
 */
using Libreria;

namespace DatiStatistici.Model
{
    public class Aziendeattivita : ZENRELORModel
    {
        private int id;
        private byte codice;
        private string descrizione;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// A byte holds only values from 0 to 255.
        /// </summary>
        public byte Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
    }
}
