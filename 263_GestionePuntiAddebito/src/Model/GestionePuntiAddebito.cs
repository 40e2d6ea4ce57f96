/*
 * Keeps one GestionePuntiAddebito record, tied to an IdPuntiAddebito, as bindable state: its
 * registration date, single-character codes, discount, Coperti, a Camerieri object and several
 * optional ids that point to other records. Each setter stores its value and calls the inherited
 * OnPropertyChanged. No property validates another, derives from it or updates it, so TotaleTavolo
 * and ScontoPercentuale hold only what a caller assigns.
 */
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using System.ComponentModel.DataAnnotations;

namespace GestionePuntiAddebito.Model
{
    /// <summary>
    /// Every getter reads straight from its field, so what a caller assigns is exactly what later
    /// reads return.
    /// </summary>
    public class GestionePuntiAddebito : ZENRELORModel
    {
        /// <summary>
        /// Nothing initialises these: ids start at 0 or null, strings and Cameriere at null,
        /// DataRegistrazione at DateTime.MinValue and swScontoEvidenziato at false.
        /// </summary>
        private int id; private int idpuntiaddebito; private DateTime dataregistrazione; private string stato; private decimal? scontopercentuale; private string utente; private string pasto; private int? coperti; private int? idprenotazionicomponenti;
        private string spostatavolo; private Camerieri cameriere; private int? idcassa; private int? idcanali; private string info; private System.Collections.ObjectModel.ObservableCollection<Tabelle>? listagestionepuntiaddebito;
        private short? listino; private string? messaggio; private string? idmappatura; private int? idanagrafica;
        private bool swscontoevidenziato; private decimal? totaletavolo; private string raggruppamento; private int? idcarteaddebito;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdPuntiAddebito
        {
            get { return idpuntiaddebito; }
            set
            {
                idpuntiaddebito = value;
                OnPropertyChanged("IdPuntiAddebito");
            }
        }

        public DateTime DataRegistrazione
        {
            get { return dataregistrazione; }
            set
            {
                dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }
        /// <summary>
        /// LunghezzaMax(1) is metadata only; this setter stores any string, null included, and
        /// Pasto below behaves the same way.
        /// </summary>
        [LunghezzaMax(1)]
        public string Stato
        {
            get { return stato; }
            set
            {
                stato = value;
                OnPropertyChanged("Stato");
            }
        }
        /// <summary>
        /// Nullable and stored as given, with nothing here bounding it or applying it to a total.
        /// Any decimal? arithmetic with a null value yields null, so callers must handle null
        /// before computing with it.
        /// </summary>
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? ScontoPercentuale
        {
            get { return scontopercentuale; }
            set
            {
                scontopercentuale = value;
                OnPropertyChanged("ScontoPercentuale");
            }
        }
        [LunghezzaMax(20)]
        public string Utente
        {
            get { return utente; }
            set
            {
                utente = value;
                OnPropertyChanged("Utente");
            }
        }
        [LunghezzaMax(1)]
        public string Pasto
        {
            get { return pasto; }
            set
            {
                pasto = value;
                OnPropertyChanged("Pasto");
            }
        }
        /// <summary>
        /// The setter accepts any int, negatives and values beyond CifreIntere(3) included.
        /// </summary>
        [CifreIntere(3)]
        public int? Coperti
        {
            get { return coperti; }
            set
            {
                coperti = value;
                OnPropertyChanged("Coperti");
            }
        }
        public int? IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            set
            {
                idprenotazionicomponenti = value;
                OnPropertyChanged("IdPrenotazioniComponenti");
            }
        }
        public string SpostaTavolo
        {
            get { return spostatavolo; }
            set
            {
                spostatavolo = value;
                OnPropertyChanged("SpostaTavolo");
            }
        }
        /// <summary>
        /// Holds the Camerieri instance itself; changing that instance's Descrizione raises a
        /// notification on the Camerieri object, not on Cameriere here.
        /// </summary>
        public Camerieri Cameriere
        {
            get { return cameriere; }
            set
            {
                cameriere = value;
                OnPropertyChanged("Cameriere");
            }
        }
        public int? IdCassa
        {
            get { return idcassa; }
            set
            {
                idcassa = value;
                OnPropertyChanged("IdCassa");
            }
        }
        public int? IdCanali
        {
            get { return idcanali; }
            set
            {
                idcanali = value;
                OnPropertyChanged("IdCanali");
            }
        }
        public string Info
        {
            get { return info; }
            set
            {
                info = value;
                OnPropertyChanged("Info");
            }
        }
        /// <summary>
        /// A collection of Tabelle from Libreria.GestioneTabelle; the field is nullable and stays
        /// null until a collection is assigned.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Tabelle> ListaGestionePuntiAddebito
        {
            get { return listagestionepuntiaddebito; }
            set
            {
                listagestionepuntiaddebito = value;
                OnPropertyChanged("ListaIdGestionePuntiAddebito");
            }
        }
        /// <summary>
        /// A short?, so it holds values from -32768 to 32767, or null.
        /// </summary>
        public short? Listino
        {
            get { return listino; }
            set
            {
                listino = value;
                OnPropertyChanged("Listino");
            }
        }
        public string? Messaggio
        {
            get { return messaggio; }
            set
            {
                messaggio = value;
                OnPropertyChanged("Messaggio");
            }
        }
        [LunghezzaMax(30)]
        public string? IdMappatura
        {
            get { return idmappatura; }
            set
            {
                idmappatura = value;
                OnPropertyChanged("IdMappatura");
            }
        }
        public int? IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }
        public bool swScontoEvidenziato
        {
            get { return swscontoevidenziato; }
            set
            {
                swscontoevidenziato = value;
                OnPropertyChanged("swScontoEvidenziato");
            }
        }
        /// <summary>
        /// Stored, not computed: unlike the TotalePrezzo getters in Addebiti and Ordinato, this
        /// value changes only when a caller assigns it.
        /// </summary>
        public decimal? TotaleTavolo
        {
            get { return totaletavolo; }
            set
            {
                totaletavolo = value;
                OnPropertyChanged("TotaleTavolo");
            }
        }
        public string Raggruppamento
        {
            get { return raggruppamento; }
            set
            {
                raggruppamento = value;
                OnPropertyChanged("Raggruppamento");
            }
        }
        public int? IdCarteAddebito
        {
            get { return idcarteaddebito; }
            set
            {
                idcarteaddebito = value;
                OnPropertyChanged("IdCarteAddebito");
            }
        }
    }
}
