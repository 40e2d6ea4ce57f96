/*
 * Models the header of a stored summary for one company activity, employment relationship,
 * qualification and optional cost centre in a given year and month, together with its detail rows.
 * Unlike the criteria in GestioneProspettoContabile, it keeps its references as ids and codes: int
 * ids, a string insurance qualification and a string grouping type. Every setter stores its value
 * and calls OnPropertyChanged with the property name.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace ProspettiContabili.Model
{
    /// <summary>
    /// Model per la classe ProspettiContabili
    /// </summary>
    public class ProspettiContabili:ZENRELORModel
    {
        /// <summary>
        /// Header of one summary; bridator rows are in ProspettiContabiliDettaglio, linked back through
        /// their IdProspettiContabili.
        /// </summary>
        int id, idaziendeattivita, idrapportolavoro, idqualifica, anno;
        /// <summary>
        /// IdQualificaAssicurativa is a string, unlike the int ids beside it, so comparisons on it
        /// are textual and it may be null.
        /// </summary>
        string idqualificaassicurativa;
        /// <summary>
        /// IdCentroCosto is int?, so a header can have no cost centre value, whereas the other ids
        /// default to 0.
        /// </summary>
        int? idcentrocosto;
        /// <summary>
        /// Mese is a byte while Anno is an int, and the criteria use short for both. Copying
        /// DalMese or AlMese into Mese therefore needs an explicit cast, and values above 255 would
        /// not fit.
        /// </summary>
        byte mese;
        string tipoelaborazione;
        ObservableCollection<ProspettiContabiliDettaglio> prospetticontabilidettaglio;
        string tiporaggruppamento;

        /// <summary>
        /// Identificativo
        /// </summary>
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdAziendeAttivita
        {
            get
            {
                return idaziendeattivita;
            }
            set
            {
                idaziendeattivita = value;
                OnPropertyChanged("IdAziendeAttivita");
            }
        }

        public int IdRapportoLavoro
        {
            get
            {
                return idrapportolavoro;
            }
            set
            {
                idrapportolavoro = value;
                OnPropertyChanged("IdRapportoLavoro");
            }
        }

        public int IdQualifica
        {
            get
            {
                return idqualifica;
            }
            set
            {
                idqualifica = value;
                OnPropertyChanged("IdQualifica");
            }
        }

        public string IdQualificaAssicurativa
        {
            get
            {
                return idqualificaassicurativa;
            }
            set
            {
                idqualificaassicurativa = value;
                OnPropertyChanged("IdQualificaAssicurativa");
            }
        }

        public int? IdCentroCosto
        {
            get
            {
                return idcentrocosto;
            }
            set
            {
                idcentrocosto = value;
                OnPropertyChanged("IdCentroCosto");
            }
        }

        public int Anno
        {
            get
            {
                return anno;
            }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        public byte Mese
        {
            get
            {
                return mese;
            }
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }

        /// <summary>
        /// TipoElaborazione is declared as at most one character, yet the setter stores any string
        /// unchanged.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoElaborazione
        {
            get
            {
                return tipoelaborazione;
            }
            set
            {
                tipoelaborazione = value;
                OnPropertyChanged("TipoElaborazione");
            }
        }

        /// <summary>
        /// The detail collection is not created here and stays null until it is assigned. Nothing
        /// here copies Id into the rows, so code that adds rows sets their IdProspettiContabili
        /// itself.
        /// </summary>
        public ObservableCollection<ProspettiContabiliDettaglio> ProspettiContabiliDettaglio
        {
            get
            {
                return prospetticontabilidettaglio;
            }
            set
            {
                prospetticontabilidettaglio = value;
                OnPropertyChanged("ProspettiContabiliDettaglio");
            }
        }

        /// <summary>
        /// TipoRaggruppamento is a string here, whereas the criteria hold a Tabelle object under
        /// the same name.
        /// </summary>
        public string TipoRaggruppamento
        {
            get
            {
                return tiporaggruppamento;
            }
            set
            {
                tiporaggruppamento = value;
                OnPropertyChanged("TipoRaggruppamento");
            }
        }
    }
}
