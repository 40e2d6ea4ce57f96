/*
 * Holds one charge line: the ids that link it to a booking, service and department, its dates, its
 * quantity and amounts, and linked Destinatari, Servizi and Reparti objects. Each setter stores
 * its value and calls OnPropertyChanged with the property's own name. The setters of Quantita,
 * Valore, Sconto and ScontoEvidenziato also call CalcolaTotale, so Totale and TotaleStampa are
 * rebuilt from the amounts on every change. The IDataErrorInfo indexer re-runs all required-field
 * checks on each call and sets IsValid from all of them. It returns a message only for the column
 * asked about.
 */
using System;

using System.ComponentModel;

using Libreria;
using GestioneAnagrafica.Model;

namespace Conto.Model
{
    /// <summary>
    /// Implements IDataErrorInfo so a bound view can ask for a message per field; the class-level
    /// Error is not used.
    /// </summary>
    public class Addebiti : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int? idprenotazionicomponenti;
        private int? idprenotazioniaddebiti;
        private int idservizi;
        private int idreparto;
        private DateTime? dataaddebito;
        private DateTime dataerogazione;
        private DateTime? dataoraregistrazione;
        private string utente;
        private string buono;
        private decimal quantita;
        private decimal valore;
        private decimal sconto;
        private string identificativomonetica;
        private string addebito;
        private int? idgestionepuntiaddebito;
        private string descrizionevariabile;
        private decimal? scontoevidenziato;
        private int? idcarteaddebito;
        private int? idclifor;
        private bool? swomaggio;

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
        /// Nullable, and the indexer rejects only the value 0, so a null link passes the required
        /// check.
        /// </summary>
        public int? IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            set
            {
                idprenotazionicomponenti = value;
                OnPropertyChanged("IdPrenotazioniComponenti");
            }
        }

        public int? IdPrenotazioniAddebiti
        {
            get { return idprenotazioniaddebiti; }
            set
            {
                idprenotazioniaddebiti = value;
                OnPropertyChanged("IdPrenotazioniAddebiti");
            }
        }

        /// <summary>
        /// IdServizi and IdReparto are checked by the indexer, while the Servizio and Reparto
        /// objects further down are not, and setting one does not update the other.
        /// </summary>
        public int IdServizi
        {
            get { return idservizi; }
            set
            {
                idservizi = value;
                OnPropertyChanged("IdServizi");
            }
        }

        public int IdReparto
        {
            get { return idreparto; }
            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }

        public DateTime? DataAddebito
        {
            get { return dataaddebito; }
            set
            {
                dataaddebito = value;
                OnPropertyChanged("DataAddebito");
            }
        }

        /// <summary>
        /// Non-nullable, so an unassigned value is DateTime.MinValue, which the indexer treats as
        /// missing; DataAddebito and DataOraRegistrazione are nullable and never checked.
        /// </summary>
        public DateTime DataErogazione
        {
            get { return dataerogazione; }
            set
            {
                dataerogazione = value;
                OnPropertyChanged("DataErogazione");
            }
        }

        public DateTime? DataOraRegistrazione
        {
            get { return dataoraregistrazione; }
            set
            {
                dataoraregistrazione = value;
                OnPropertyChanged("DataOraRegistrazione");
            }
        }

        /// <summary>
        /// The indexer only tests Utente for null or empty text; the length of 20 named in
        /// LunghezzaMax is not tested there.
        /// </summary>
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

        [LunghezzaMax(10)]
        public string Buono
        {
            get { return buono; }
            set
            {
                buono = value;
                OnPropertyChanged("Buono");
            }
        }

        /// <summary>
        /// Each of Quantita, Valore and Sconto notifies and then recomputes the totals, so
        /// assigning them one at a time yields intermediate totals from partial values; the totals
        /// are right only after the last assignment.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
                CalcolaTotale();
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged("Valore");
                CalcolaTotale();
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Sconto
        {
            get { return sconto; }
            set
            {
                sconto = value;
                OnPropertyChanged("Sconto");
                CalcolaTotale();
            }
        }

        [LunghezzaMax(20)]
        public string IdentificativoMonetica
        {
            get { return identificativomonetica; }
            set
            {
                identificativomonetica = value;
                OnPropertyChanged("IdentificativoMonetica");
            }
        }

        public string Addebito
        {
            get { return addebito; }
            set
            {
                addebito = value;
                OnPropertyChanged("Addebito");
            }
        }

        public int? IdGestionePuntiAddebito
        {
            get { return idgestionepuntiaddebito; }
            set
            {
                idgestionepuntiaddebito = value;
                OnPropertyChanged("IdGestionePuntiAddebito");
            }
        }

        public string DescrizioneVariabile
        {
            get { return descrizionevariabile; }
            set
            {
                descrizionevariabile = value;
                OnPropertyChanged("DescrizioneVariabile");
            }
        }

        /// <summary>
        /// Enters only TotaleStampa. A null value counts as 0 there, because the boxed null reaches
        /// Convert.ToDecimal(object), which returns 0 for null.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ScontoEvidenziato
        {
            get { return scontoevidenziato; }
            set
            {
                scontoevidenziato = value;
                OnPropertyChanged("ScontoEvidenziato");
                CalcolaTotale();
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

        public int? IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }

        /// <summary>
        /// Nullable flag with three states; nothing in this class reads it, and it has no effect on
        /// the totals.
        /// </summary>
        public bool? swOmaggio
        {
            get { return swomaggio; }
            set
            {
                swomaggio = value;
                OnPropertyChanged("swOmaggio");
            }
        }


        /// <summary>
        /// Always null, so only the per-column messages from the indexer reach a view.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Every call evaluates all checks, not only the one for columnName. IsValid starts true
        /// and any failing field sets it false, so after any single column lookup it reflects the
        /// whole object. The returned text is "Campo obbligatorio" only when the requested column
        /// is one of the failing fields, and null otherwise.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string error1 = "Campo obbligatorio";
                string erroricol = null;

                // A null IdPrenotazioniComponenti is not equal to 0, so it does not clear IsValid.
                if (IdPrenotazioniComponenti == 0)
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioniComponenti")
                        erroricol = error1;
                }
                if (IdServizi == 0)
                {
                    IsValid = false;
                    if (columnName == "IdServizi")
                        erroricol = error1;
                }
                if (IdReparto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdReparto")
                        erroricol = error1;
                }
                if (DataErogazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataErogazione")
                        erroricol = error1;
                }
                if (String.IsNullOrEmpty(Utente))
                {
                    IsValid = false;
                    if (columnName == "Utente")
                        erroricol = error1;
                }
                // Quantita, Valore and Sconto each fail only on exactly 0, so a Sconto of 0 is
                // reported as missing, while negative values pass.
                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita")
                        erroricol = error1;
                }
                if (Valore == 0)
                {
                    IsValid = false;
                    if (columnName == "Valore")
                        erroricol = error1;
                }
                if (Sconto == 0)
                {
                    IsValid = false;
                    if (columnName == "Sconto")
                        erroricol = error1;
                }
                return erroricol;
            }
        }

        /// <summary>
        /// Link to a recipient object; nothing here keeps it in step with Destinatari.ListaAddebiti
        /// or with IdClifor.
        /// </summary>
        private Destinatari destinatario;
        public Destinatari Destinatario
        {
            get { return destinatario; }
            set
            {
                destinatario = value;
                OnPropertyChanged("Destinatario");
            }
        }

        private Servizi servizio;
        public Servizi Servizio
        {
            get { return servizio; }
            set
            {
                servizio = value;
                OnPropertyChanged("Servizio");
            }
        }


        private Reparti reparto;
        public Reparti Reparto
        {
            get { return reparto; }
            set
            {
                reparto = value;
                OnPropertyChanged("Reparto");
            }
        }

        /// <summary>
        /// Has a public setter, but CalcolaTotale overwrites it whenever Quantita, Valore, Sconto
        /// or ScontoEvidenziato is set.
        /// </summary>
        private decimal totale;
        public decimal Totale
        {
            get { return totale; }
            set
            {
                totale = value;
                OnPropertyChanged("Totale");
            }
        }

        /// <summary>
        /// Both results are rounded to 2 decimals by FunzioniNumeriche.Arrotonda. Example: Quantita
        /// 2, Valore 10, Sconto 1.5 and ScontoEvidenziato 1.5 give Totale 2 × 8.5 = 17.00 and
        /// TotaleStampa 2 × (8.5 + 1.5) = 20.00. With ScontoEvidenziato null, the two results are
        /// equal.
        /// </summary>
        private void CalcolaTotale()
        {
            Totale = FunzioniNumeriche.Arrotonda(Quantita * (Valore - Sconto), 2);
            TotaleStampa = FunzioniNumeriche.Arrotonda(Quantita * (Valore - Sconto + Convert.ToDecimal(ScontoEvidenziato)),2);
        }

        /// <summary>
        /// Like Totale, it can be set directly, but the next amount change replaces it.
        /// </summary>
        private decimal totalestampa;
        public decimal TotaleStampa
        {
            get { return totalestampa; }
            set
            {
                totalestampa = value;
                OnPropertyChanged("TotaleStampa");
            }
        }

        /// <summary>
        /// Selezione and Camera are stored and notified only; no logic in this class reads them.
        /// </summary>
        private bool selezione;
        public bool Selezione
        {
            get { return selezione; }
            set
            {
                selezione = value;
                OnPropertyChanged("Selezione");
            }
        }

        private string camera;
        public string Camera
        {
            get { return camera; }
            set
            {
                camera = value;
                OnPropertyChanged("Camera");
            }
        }


        /// <summary>
        /// Private auto-property used as the backing store; the public property adds the change
        /// notification.
        /// </summary>
        private bool swraggruppatofood { get; set; }
        public bool swRaggruppatoFood
        {
            get { return swraggruppatofood; }
            set
            {
                swraggruppatofood = value;
                OnPropertyChanged("swRaggruppatoFood");
            }
        }

        /// <summary>
        /// A stored value set by callers; it is not computed from the other fields here.
        /// </summary>
        private int hashcode { get; set; }
        public int HashCode
        {
            get { return hashcode; }
            set
            {
                hashcode = value;
                OnPropertyChanged("HashCode");
            }
        }


        /// <summary>
        /// Stored and notified only; it does not take part in validation or the totals.
        /// </summary>
        private bool swaddebitocliente { get; set; }
        public bool swAddebitoCliente
        {
            get { return swaddebitocliente; }
            set
            {
                swaddebitocliente = value;
                OnPropertyChanged("swAddebitoCliente");
            }
        }

    }
}
