/*
 * Holds one charge line with its booking links, service, department, dates, quantity, unit price
 * and discount, and keeps three derived amounts in step with them. Every setter stores its value
 * and raises change notification through the inherited OnPropertyChanged. The Quantita and Valore
 * setters then run CalcolaTotale, which writes ValoreNetto, Totale and TotaleStampa through their
 * own setters, so bound views refresh those as well. The Sconto and ScontoEvidenziato setters
 * recalculate only while Sconto is nonzero. The IDataErrorInfo indexer checks the required fields
 * and sets the inherited IsValid flag for the whole object on each call.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace Addebiti.Model
{
    /// <summary>
    /// Implements IDataErrorInfo so data binding can ask for a message per property through the
    /// indexer, while Error stays empty.
    /// </summary>
    public class Addebiti : ZENRELORModel, IDataErrorInfo
    {
        int id;
        /// <summary>
        /// Nullable link: null passes the required check in the indexer, which rejects only an
        /// explicit 0.
        /// </summary>
        int? idprenotazionicomponenti;
        int? idprenotazioniaddebiti;
        int idservizi;
        int idreparto;
        /// <summary>
        /// DataAddebito and DataOraRegistrazione use null for "not set", while DataErogazione is
        /// non-nullable and holds DateTime.MinValue until assigned, which the indexer treats as
        /// missing.
        /// </summary>
        DateTime? dataaddebito;
        DateTime dataerogazione;
        DateTime? dataoraregistrazione;
        string utente;
        string buono;
        decimal quantita;
        decimal valore;
        decimal sconto;
        string identificativomonetica;
        string addebito;
        int? idgestionepuntiaddebito;
        bool selezione;
        string descrizionevariabile;
        string swmezzeporzioni;
        /// <summary>
        /// Read only by CalcolaTotale, and only for TotaleStampa; a null here counts as 0 there.
        /// </summary>
        decimal? scontoevidenziato;
        bool? swomaggio;
        int? comanda;
        /// <summary>
        /// Related objects kept apart from the IdServizi and IdReparto keys; no setter in this
        /// class updates one from the other.
        /// </summary>
        Destinatari destinatario;
        Servizi servizio;
        Reparti reparto;
        /// <summary>
        /// Derived by CalcolaTotale; a direct assignment to any of these three is overwritten at
        /// the next recalculation.
        /// </summary>
        decimal valorenetto;
        decimal totale;
        decimal totalestampa;
        /// <summary>
        /// Set to "*" by the discount setters when Sconto is nonzero; nothing in this class clears
        /// it again.
        /// </summary>
        string asteriscosconto;
        bool swgruppomerceologicofood;
        string descrizioneservizio;
        string codicecarta;
        string addebitiannotazioni;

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

        public int? IdPrenotazioniComponenti
        {
            get
            {
                return idprenotazionicomponenti;
            }

            set
            {
                idprenotazionicomponenti = value;
                OnPropertyChanged("IdPrenotazioniComponenti");
            }
        }

        public int? IdPrenotazioniAddebiti
        {
            get
            {
                return idprenotazioniaddebiti;
            }

            set
            {
                idprenotazioniaddebiti = value;
                OnPropertyChanged("IdPrenotazioniAddebiti");
            }
        }

        /// <summary>
        /// Required: the indexer reports 0 as missing. Setting it does not change Servizio.
        /// </summary>
        public int IdServizi
        {
            get
            {
                return idservizi;
            }

            set
            {
                idservizi = value;
                OnPropertyChanged("IdServizi");
            }
        }

        public int IdReparto
        {
            get
            {
                return idreparto;
            }

            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }

        public DateTime? DataAddebito
        {
            get
            {
                return dataaddebito;
            }

            set
            {
                dataaddebito = value;
                OnPropertyChanged("DataAddebito");
            }
        }

        public DateTime DataErogazione
        {
            get
            {
                return dataerogazione;
            }

            set
            {
                dataerogazione = value;
                OnPropertyChanged("DataErogazione");
            }
        }

        public DateTime? DataOraRegistrazione
        {
            get
            {
                return dataoraregistrazione;
            }

            set
            {
                dataoraregistrazione = value;
                OnPropertyChanged("DataOraRegistrazione");
            }
        }

        [LunghezzaMax(20)]
        public string Utente
        {
            get
            {
                return utente;
            }

            set
            {
                utente = value;
                OnPropertyChanged("Utente");
            }
        }

        [LunghezzaMax(10)]
        public string Buono
        {
            get
            {
                return buono;
            }

            set
            {
                buono = value;
                OnPropertyChanged("Buono");
            }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Quantita
        {
            get
            {
                return quantita;
            }

            set
            {

                quantita = value;
                OnPropertyChanged("Quantita");
                // Recalculate after storing the new quantity so all three totals use it together
                // with the current Valore, Sconto and ScontoEvidenziato.
                CalcolaTotale();

            }
        }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get
            {
                return valore;
            }

            set
            {
                valore = value;
                OnPropertyChanged("Valore");

                // Unit price feeds all three totals, so each change re-runs CalcolaTotale.
                CalcolaTotale();
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Sconto
        {
            get
            {
                return sconto;
            }

            set
            {
                sconto = value;
                OnPropertyChanged("Sconto");

                // Only a nonzero discount recalculates and marks the line with an asterisk;
                // assigning 0 leaves the totals and AsteriscoSconto as they were until Quantita or
                // Valore is next set.
                if (Sconto != 0)
                {
                    CalcolaTotale();
                    AsteriscoSconto = "*";
                }
            }
        }

        [LunghezzaMax(20)]
        public string IdentificativoMonetica
        {
            get
            {
                return identificativomonetica;
            }

            set
            {
                identificativomonetica = value;
                OnPropertyChanged("IdentificativoMonetica");
            }
        }

        public string Addebito
        {
            get
            {
                return addebito;
            }

            set
            {
                addebito = value;
                OnPropertyChanged("Addebito");
            }
        }

        public int? IdGestionePuntiAddebito
        {
            get
            {
                return idgestionepuntiaddebito;
            }

            set
            {
                idgestionepuntiaddebito = value;
                OnPropertyChanged("IdGestionePuntiAddebito");
            }
        }

        public bool Selezione
        {
            get
            {
                return selezione;
            }

            set
            {
                selezione = value;
                OnPropertyChanged("Selezione");
            }
        }

        public string DescrizioneVariabile
        {
            get
            {
                return descrizionevariabile;
            }

            set
            {
                descrizionevariabile = value;
                OnPropertyChanged("DescrizioneVariabile");
            }
        }

        public string swMezzePorzioni
        {
            get
            {
                return swmezzeporzioni;
            }

            set
            {
                swmezzeporzioni = value;
                OnPropertyChanged("swMezzePorzioni");
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ScontoEvidenziato
        {
            get
            {
                return scontoevidenziato;
            }

            set
            {
                scontoevidenziato = value;
                OnPropertyChanged("ScontoEvidenziato");

                // Same condition as the Sconto setter: the test is on Sconto, so a new
                // ScontoEvidenziato reaches TotaleStampa here only while Sconto is nonzero.
                if (Sconto != 0)
                {
                    CalcolaTotale();
                    AsteriscoSconto = "*";
                }
            }
        }
        public bool? swOmaggio
        {
            get
            {
                return swomaggio;
            }

            set
            {
                swomaggio = value;
                OnPropertyChanged("swOmaggio");
            }
        }

        /// <summary>
        /// No object-level message is ever reported; all messages come from the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Runs every required-field check whatever columnName is, so IsValid describes the whole
        /// object after any call, while the returned text is "Campo obbligatorio" only when the
        /// requested column itself fails, and null otherwise. Example: with IdServizi = 0 and
        /// everything else filled, this["Utente"] returns null but still leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Start valid; any failing check below turns it false and nothing in the call
                // turns it back on.
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string result = null;
                // Comparing an int? with 0 is false for null, so only an explicit 0 fails; an
                // unset link passes.
                if (IdPrenotazioniComponenti == 0)
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioniComponenti")
                        result = messaggio;
                }

                if (IdServizi == 0)
                {
                    IsValid = false;
                    if (columnName == "IdServizi")
                        result = messaggio;
                }
                if (IdReparto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdReparto")
                        result = messaggio;
                }
                // MinValue is the default of a DateTime, meaning the field was never assigned.
                if (DataErogazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataErogazione")
                        result = messaggio;
                }
                if (string.IsNullOrEmpty(Utente))
                {
                    IsValid = false;
                    if (columnName == "Utente")
                        result = messaggio;
                }
                // Quantity, price and discount must each be nonzero to pass; negative values pass
                // these checks.
                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita")
                        result = messaggio;
                }
                
                if (Valore == 0)
                {
                    IsValid = false;
                    if (columnName == "Valore")
                        result = messaggio;
                }
                
                if (Sconto == 0)
                {
                    IsValid = false;
                    if (columnName == "Sconto")
                        result = messaggio;
                }
               
                return result;
            }
        }

        public int? Comanda
        {
            get
            {
                return comanda;
            }

            set
            {
                comanda = value;
                OnPropertyChanged("Comanda");
            }
        }

        public Destinatari Destinatario
        {
            get
            {
                return destinatario;
            }

            set
            {
                destinatario = value;
                OnPropertyChanged("Destinatario");
            }
        }

        public Servizi Servizio
        {
            get
            {
                return servizio;
            }

            set
            {
                servizio = value;
                OnPropertyChanged("Servizio");
            }
        }

        public Reparti Reparto
        {
            get
            {
                return reparto;
            }

            set
            {
                reparto = value;
                OnPropertyChanged("Reparto");
            }
        }

        public decimal ValoreNetto
        {
            get
            {
                return valorenetto;
            }

            set
            {
                valorenetto = value;
                OnPropertyChanged("ValoreNetto");
            }
        }

        public decimal Totale
        {
            get
            {
                return totale;
            }

            set
            {
                totale = value;
                OnPropertyChanged("Totale");
            }
        }

        public decimal TotaleStampa
        {
            get
            {
                return totalestampa;
            }

            set
            {
                totalestampa = value;
                OnPropertyChanged("TotaleStampa");
            }
        }

        public string AsteriscoSconto
        {
            get
            {
                return asteriscosconto;
            }

            set
            {
                asteriscosconto = value;
                OnPropertyChanged("AsteriscoSconto");
            }
        }

        /// <summary>
        /// Derives the line amounts from the current Valore, Sconto, Quantita and
        /// ScontoEvidenziato; each write goes through a setter and raises its own notification.
        /// Example: Valore 10.00, Sconto 2.00, Quantita 3 and ScontoEvidenziato 1.50 give
        /// ValoreNetto 8.00, Totale 24.00 and TotaleStampa (8.00 + 1.50) × 3 = 28.50.
        /// </summary>
        void CalcolaTotale()
        {
            ValoreNetto = Valore - Sconto;
            Totale = (Valore - Sconto) * Quantita;
            // Convert.ToDecimal turns a null ScontoEvidenziato into 0, so TotaleStampa equals
            // Totale while it is unset; a set value is added back per unit before multiplying.
            TotaleStampa = (Valore - Sconto + Convert.ToDecimal(ScontoEvidenziato)) * Quantita;
        }

        public bool swGruppoMerceologicoFood
        {
            get
            {
                return swgruppomerceologicofood;
            }

            set
            {
                swgruppomerceologicofood = value;
                OnPropertyChanged("swGruppoMerceologicoFood");
            }
        }
        public string DescrizioneServizio
        {
            get
            {
                return descrizioneservizio;
            }

            set
            {
                descrizioneservizio = value;
                OnPropertyChanged("DescrizioneServizio");
            }
        }

        public string CodiceCarta
        {
            get
            {
                return codicecarta;
            }

            set
            {
                codicecarta = value;
                OnPropertyChanged("CodiceCarta");
            }
        }

        public string AddebitiAnnotazioni
        {
            get
            {
                return addebitiannotazioni;
            }

            set
            {
                addebitiannotazioni = value;
                OnPropertyChanged("AddebitiAnnotazioni");
            }
        }
    }
}
