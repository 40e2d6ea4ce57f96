/*
 * Holds one Puntiaddebito record as bindable state; each setter stores its field and calls the
 * inherited OnPropertyChanged, with no checks or derived values.
 */
using Controlli.Command;
using Libreria;
using System.ComponentModel.DataAnnotations;
using System.Windows;

namespace GestionePuntiAddebito.Model
{
    /// <summary>
    /// A charge point, such as a table or a counter, with bridator seats, icon and type.
    /// </summary>
    public class Puntiaddebito : ZENRELORModel
    {
        /// <summary>
        /// NumeroPosti, PrezzoVendita and DataFineUtilizzo are nullable and read null until
        /// assigned; the other fields default to 0 or null.
        /// </summary>
        private int id; private int idrisorse; private string codice; private string descrizione; private int? numeroposti; private string percorsoicona; private string tipo; private int? prezzovendita; private DateTime? datafineutilizzo;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// Not nullable, so a record that was never given a value reads 0 here rather than null.
        /// </summary>
        public int IdRisorse
        {
            get { return idrisorse; }
            set
            {
                idrisorse = value;
                OnPropertyChanged("IdRisorse");
            }
        }
        public string Codice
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
        public int? NumeroPosti
        {
            get { return numeroposti; }
            set
            {
                numeroposti = value;
                OnPropertyChanged("NumeroPosti");
            }
        }
        public string PercorsoIcona
        {
            get { return percorsoicona; }
            set
            {
                percorsoicona = value;
                OnPropertyChanged("PercorsoIcona");
            }
        }
        /// <summary>
        /// LunghezzaMax(1) is only declared; the setter stores any string, null included.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        /// <summary>
        /// An int?, so it holds whole units only, unlike the decimal prices on ServiziReparti and
        /// Ordinato; a fractional amount cannot be stored here without conversion.
        /// </summary>
        public int? PrezzoVendita
        {
            get { return prezzovendita; }
            set
            {
                prezzovendita = value;
                OnPropertyChanged("PrezzoVendita");
            }
        }
        /// <summary>
        /// Null when no date has been set; nothing in this class compares it with the current date.
        /// </summary>
        public DateTime? DataFineUtilizzo
        {
            get { return datafineutilizzo; }
            set
            {
                datafineutilizzo = value;
                OnPropertyChanged("DataFineUtilizzo");
            }
        }
    }
}
