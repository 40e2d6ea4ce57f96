/*
 * Defines the row shapes behind the daily movements report. In Strutturericettive, every setter
 * stores the new value and then calls OnPropertyChanged from ZENRELORModel with the property's
 * name. MovimentiPartenze, MovimentiArrivi and MovimentiEventi are plain rows filled by the
 * provider. The view model reorders them and hands each list to the report as a separate data set.
 * DatiPiede carries the footer counts, which the view model turns into string report parameters.
 */
using Libreria;
using System;

namespace MovimentiDelGiorno.Model
{
    /// <summary>
    /// When more than one structure is loaded, the view model appends an extra entry built in
    /// memory with Id 0 and Descrizione "TUTTE". Its Id is what then reaches the provider queries.
    /// </summary>
    public class Strutturericettive: ZENRELORModel
    {
        int id;
        string descrizione;
        string tipoesercizio;
        string categoria;
        short? idazienda;
        int? idattivita;
        string comunesede;
        int codiceazienda;
        int codiceattivita;
        string provinciasede;
        string codiceinvioistat;
        
        public int Id { 
            get => id;
            set
            {
                id = value;
                // The name passed to OnPropertyChanged is a literal string, so it must be kept
                // equal to the property name when a property is renamed; the same holds for every
                // setter in this class.
                OnPropertyChanged("Id");
            }
        }

        public string Descrizione {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string TipoEsercizio {
            get => tipoesercizio;
            set
            {
                tipoesercizio = value;
                OnPropertyChanged("TipoEsercizio");
            }
        }

        public string Categoria {
            get => categoria; 
            set
            {
                categoria = value;
                OnPropertyChanged("Categoria");
            }
        }

        public short? IdAzienda {
            get => idazienda;
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        public int? IdAttivita {
            get => idattivita;
            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }

        public string ComuneSede {
            get => comunesede;
            set
            {
                comunesede = value;
                OnPropertyChanged("ComuneSede");
            }
        }

        public int CodiceAzienda {
            get => codiceazienda;
            set
            {
                codiceazienda = value;
                OnPropertyChanged("CodiceAzienda");
            }
        }

        public int CodiceAttivita {
            get => codiceattivita;
            set
            {
                codiceattivita = value;
                OnPropertyChanged("CodiceAttivita");
            }
        }

        public string ProvinciaSede {
            get => provinciasede;
            set
            {
                provinciasede = value;
                OnPropertyChanged("ProvinciaSede");
            }
        }

        public string CodiceInvioIstat {
            get => codiceinvioistat; 
            set
            {
                codiceinvioistat = value;
                OnPropertyChanged("CodiceInvioIstat");
            }
        }
    }
    
    /// <summary>
    /// Departure rows. With room ordering and no grouping, the view model sorts them by
    /// OraPartenza, then Ordine, then Camera; otherwise it sorts them by Descrizione.
    /// </summary>
    public class MovimentiPartenze
    {
        public string Camera { get; set; }
        /// <summary>
        /// This is a nullable sort key: under the default comparer, a null Ordine sorts before any
        /// value.
        /// </summary>
        public Int16? Ordine { get; set; }
        public string Descrizione { get; set; }
        public DateTime DataArrivo { get; set; }
        public DateTime DataPartenza { get; set; }
        /// <summary>
        /// Summed over all departure rows to give the Partenze report parameter, so it counts
        /// guests rather than rows.
        /// </summary>
        public int Pax { get; set; }
        public string Arrangiamento { get; set; }
        public string Gruppo { get; set; }
        public string Agenzia { get; set; }
        public string Tipologia { get; set; }
        public int IdPrenotazione { get; set; }
        public int Camere { get; set; }
        public TimeSpan? OraPartenza { get; set; }
        public string Note { get; set; }
        public string VisualizzazioneOraPartenza
        {
            get
            {
                // TimeSpan.ToString gives hh:mm:ss, so the first five characters keep hours and
                // minutes: 14:30:00 becomes 14:30. A missing time gives an empty string.
                return ( OraPartenza == null ? "" : OraPartenza.Value.ToString().Substring(0, 5));
            }
        }
        public string PackageNumber { get; set; }
    }
    
    
    /// <summary>
    /// Arrival rows. With room ordering and no grouping, they sort by Ora, Ordine and Camera;
    /// otherwise they sort by Prenotato.
    /// </summary>
    public class MovimentiArrivi
    { 
        public int IdPrenotazione { get; set; }
        public string Prenotato { get; set; } 
        public string TipologiaVendita { get; set; } 
        public string Camera { get; set; } 
        public Int16? Ordine { get; set; } 
        public string Tipologia { get; set; } 
        public int? Quantita { get; set; } 
        public int Pax { get; set; } 
        public DateTime DataPartenza { get; set; } 
        public int Giorni { get; set; } 
        public string Arrangiamento { get; set; } 
        /// <summary>
        /// Ora is a string, so sorting on it is textual: 09:30 comes before 10:00, but an unpadded
        /// 9:30 would come after it.
        /// </summary>
        public string Ora { get; set; } 
        public string Agenzia { get; set; } 
        public string Note { get; set; }
        public string PreparazioneCamera { get; set; }
        public string PackageNumber { get; set; }
    }
    
       /// <summary>
       /// Event rows reach the report in the order the provider returns them. Unlike in arrivals,
       /// Quantita here is a nullable decimal.
       /// </summary>
       public class MovimentiEventi
    { 
        public int IdPrenotazione { get; set; }
        public string Prenotato { get; set; } 
        public string Risorsa { get; set; } 
        public decimal? Quantita { get; set; } 
        public int Pax { get; set; } 
        public DateTime DataInizio { get; set; } 
        public DateTime DataFine { get; set; } 
        public int Giorni { get; set; } 
        public string Agenzia { get; set; }
        public string Note { get; set; }
    }

    /// <summary>
    /// Footer totals, read once per print for the selected structure and date. Each count becomes a
    /// report parameter through ToString.
    /// </summary>
    public class DatiPiede
    {
        public int Presenti { get; set; }
        public int Colazioni { get; set; }
        public int Pranzi { get; set; }
        public int Cene { get; set; }
    }
}
