/*
 * Holds one activity row: Id, a byte Codice and Descrizione call OnPropertyChanged when set, while
 * the IRAP rate, GiornoPatrono and the Casseedilicontributi list are plain auto-properties.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace CostoLavoro.Model
{
    public class Aziendeattivita : ZENRELORModel
    {
        int id;
        byte codice;
        string descrizione;

        public int Id
        {
            get { return id; }
            set 
            { 
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public byte Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        public decimal? AliquotaIRAP { get; set; }
        public int? GiornoPatrono { get; set; }
        /// <summary>
        /// Not initialised here, so it is null until a caller assigns a collection; adding items to
        /// it raises no notification on this object.
        /// </summary>
        public ObservableCollection<Casseedilicontributi> CassaEdileContributi { get; set; }
    }
}
