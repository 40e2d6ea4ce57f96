/*
 * Models a payment delegation record with its header fields and a list of tax lines, which it
 * groups into sections and nets into per-section balances. Every stored property raises
 * OnPropertyChanged with its own name when set. The Sezione properties filter Tributi by Tipo, and
 * each Saldo property reads its section and nets debit rows against the rest. DetrazioneIci is
 * also derived from a section, through SezioneEntiLocali. IDataErrorInfo validation reports
 * required-field messages and records in IsValid whether the whole record is complete.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;

namespace Deleghe.Model
{
    /// <summary>
    /// Every Sezione and Saldo property below reads the tributi field directly. Tributi must
    /// therefore be assigned before any of them is read, because a null list makes the LINQ Where
    /// call throw ArgumentNullException.
    /// </summary>
    public class Deleghe : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private short idazienda;
        public short IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        private int mese;
        public int Mese
        {
            get { return mese; }
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }

        private int anno;
        public int Anno
        {
            get { return anno; }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        private int numero;
        public int Numero
        {
            get { return numero; }
            set
            {
                numero = value;
                OnPropertyChanged("Numero");
            }
        }

        private decimal saldo;
        /// <summary>
        /// CifreIntere(6) and CifreDecimali(2) only tag the property here; this class does not
        /// round or check the value itself.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Saldo
        {
            get { return saldo; }
            set
            {
                saldo = value;
                OnPropertyChanged("Saldo");
            }
        }

        /// <summary>
        /// The LunghezzaMax attributes are declared here but nothing in this class reads them.
        /// </summary>
        private string tipoversamento;
        [LunghezzaMax(1)]
        public string TipoVersamento
        {
            get { return tipoversamento; }
            set
            {
                tipoversamento = value;
                OnPropertyChanged("TipoVersamento");
            }
        }

        private DateTime? dataversamento;
        public DateTime? DataVersamento
        {
            get { return dataversamento; }
            set
            {
                dataversamento = value;
                OnPropertyChanged("DataVersamento");
            }
        }

        private string iban;
        [LunghezzaMax(27)]
        public string Iban
        {
            get { return iban; }
            set
            {
                iban = value;
                OnPropertyChanged("Iban");
            }
        }

        private bool? swblocco;
        public bool? swBlocco
        {
            get { return swblocco; }
            set
            {
                swblocco = value;
                OnPropertyChanged("swBlocco");
            }
        }

        private bool? swstampa;
        public bool? swStampa
        {
            get { return swstampa; }
            set
            {
                swstampa = value;
                OnPropertyChanged("swStampa");
            }
        }

        private bool? swnoannosolare;
        public bool? swNoAnnoSolare
        {
            get { return swnoannosolare; }
            set
            {
                swnoannosolare = value;
                OnPropertyChanged("swNoAnnoSolare");
            }
        }

        private string codiceufficio;
        [LunghezzaMax(3)]
        public string CodiceUfficio
        {
            get { return codiceufficio; }
            set
            {
                codiceufficio = value;
                OnPropertyChanged("CodiceUfficio");
            }
        }

        private string codiceatto;
        [LunghezzaMax(11)]
        public string CodiceAtto
        {
            get { return codiceatto; }
            set
            {
                codiceatto = value;
                OnPropertyChanged("CodiceAtto");
            }
        }

        private decimal? detrazioneici;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? DetrazioneIci
        {
            // The getter ignores any value stored by the setter. It resets the field to 0 and
            // recomputes it on every read, so an assigned value lasts only until the next get.
            get
            {
                detrazioneici = 0;
                if (SezioneEntiLocali != null)
                {
                    // Only rows with a DetrazioneAbitazione value are summed, and an empty section
                    // gives 0. For example, rows with 200.00, null and 50.00 give 250.00.
                    detrazioneici = SezioneEntiLocali.Where(x => x.DetrazioneAbitazione.HasValue).Select(s => s.DetrazioneAbitazione).Sum();
                }
                return detrazioneici;
            }
            set
            {
                detrazioneici = value;
                OnPropertyChanged("DetrazioneIci");
            }
        }

        private string codicefiscalecommittente;
        public string CodiceFiscaleCommittente
        {
            get { return codicefiscalecommittente; }
            set
            {
                codicefiscalecommittente = value;
                OnPropertyChanged("CodiceFiscaleCommittente");
            }
        }

        private string identificativocommittente;
        public string IdentificativoCommittente
        {
            get { return identificativocommittente; }
            set
            {
                identificativocommittente = value;
                OnPropertyChanged("IdentificativoCommittente");
            }
        }

        /// <summary>
        /// No object-level error is reported; validation works only per column through the indexer
        /// below.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
        {
            // Every check runs on every call, whichever column is asked for. IsValid therefore
            // describes the whole record, while only the message for columnName is returned. For
            // example, with Mese = 0 and Anno = 2020, asking for "Anno" returns null but still
            // leaves IsValid false.
            get
            {
                // IsValid is set back to true first so that a field fixed since the last call no
                // longer counts against it.
                IsValid = true;
                var s = "Campo obbligatorio";
                string result = null;
                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda") result = s;
                }
                if (Mese == 0)
                {
                    IsValid = false;
                    if (columnName == "Mese") result = s;
                }
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno") result = s;
                }
                if (Numero == 0)
                {
                    IsValid = false;
                    if (columnName == "Numero") result = s;
                }
                // Only a Saldo of exactly zero fails this check. Negative values pass.
                if (Saldo == 0)
                {
                    IsValid = false;
                    if (columnName == "Saldo") result = s;
                }
                // A null and an empty string fail the same way. A string of spaces passes.
                if (string.IsNullOrEmpty(TipoVersamento))
                {
                    IsValid = false;
                    if (columnName == "TipoVersamento") result = s;
                }
                return result;
            }
        }

        /// <summary>
        /// Replacing this list raises only "Tributi". Nothing in this class raises a change notice
        /// for the derived Sezione, Saldo or DetrazioneIci properties.
        /// </summary>
        private ObservableCollection<Tributi> tributi;
        public ObservableCollection<Tributi> Tributi
        {
            get { return tributi; }
            set
            {
                tributi = value;
                OnPropertyChanged("Tributi");
            }
        }

        /// <summary>
        /// Each read builds a new collection ordered by Codice. Items added to the returned
        /// collection never reach Tributi, and the result is not kept between reads.
        /// </summary>
        public ObservableCollection<Tributi> SezioneErario
        {
            get
            {
                return new ObservableCollection<Tributi>(tributi.Where(x => x.Tipo == "E").OrderBy(o => o.Codice));
            }
        }

        /// <summary>
        /// Every Saldo getter below uses the same rule: it adds the rows whose TipoImporto is "D"
        /// and subtracts all other rows. Rows with a null TipoImporto are also subtracted. For
        /// example, a "D" row of 100 and a non-"D" row of 30 give 70, and an empty section gives 0.
        /// The setter only stores a value that the next get overwrites.
        /// </summary>
        private decimal saldoerario;
        public decimal SaldoErario
        {
            get
            {
                saldoerario = SezioneErario.Where(x => x.TipoImporto == "D").Select(s => s.Importo).Sum();
                saldoerario -= SezioneErario.Where(x => x.TipoImporto != "D").Select(s => s.Importo).Sum();
                return saldoerario;
            }

            set { saldoerario = value; }
        }

        public  ObservableCollection<Tributi> SezioneInps
        {
            get
            {
                return new ObservableCollection<Tributi>(tributi.Where(x => x.Tipo == "I").OrderBy(o=>o.Codice));
            }
        }

        private decimal saldoinps;
        public decimal SaldoInps
        {
            get
            {
                saldoinps = SezioneInps.Where(x => x.TipoImporto == "D").Select(s => s.Importo).Sum();
                saldoinps -= SezioneInps.Where(x => x.TipoImporto != "D").Select(s => s.Importo).Sum();
                return saldoinps;
            }

            set { saldoinps = value; }
        }

        public  ObservableCollection<Tributi> SezioneRegioni
        {
            get
            {
                return new ObservableCollection<Tributi>(tributi.Where(x => x.Tipo == "R").OrderBy(o => o.Codice));
            }
        }

        private decimal saldoregioni;
        public decimal SaldoRegioni
        {
            get
            {
                saldoregioni = SezioneRegioni.Where(x => x.TipoImporto == "D").Select(s => s.Importo).Sum();
                saldoregioni -= SezioneRegioni.Where(x => x.TipoImporto != "D").Select(s => s.Importo).Sum();
                return saldoregioni;
            }

            set { saldoregioni = value; }
        }

        /// <summary>
        /// Tipo "EL" is matched exactly. Rows typed "E" go to SezioneErario instead, so no row is
        /// counted in both sections.
        /// </summary>
        public  ObservableCollection<Tributi> SezioneEntiLocali
        {
            get
            {
                return new ObservableCollection<Tributi>(tributi.Where(x => x.Tipo == "EL").OrderBy(o => o.Codice));
            }
        }

        private decimal saldoentilocali;
        public decimal SaldoEntiLocali
        {
            get
            {
                saldoentilocali = SezioneEntiLocali.Where(x => x.TipoImporto == "D").Select(s => s.Importo).Sum();
                saldoentilocali -= SezioneEntiLocali.Where(x => x.TipoImporto != "D").Select(s => s.Importo).Sum();
                return saldoentilocali;
            }

            set { saldoentilocali = value; }
        }

        public  ObservableCollection<Tributi> SezioneInail
        {
            get
            {
                return new ObservableCollection<Tributi>(tributi.Where(x => x.Tipo == "IN").OrderBy(o => o.Codice));
            }
        }

        private decimal saldoinail;
        public decimal SaldoInail
        {
            get
            {
                saldoinail = SezioneInail.Where(x => x.TipoImporto == "D").Select(s => s.Importo).Sum();
                saldoinail -= SezioneInail.Where(x => x.TipoImporto != "D").Select(s => s.Importo).Sum();
                return saldoinail;
            }

            set { saldoinail = value; }
        }

        /// <summary>
        /// This section gathers twelve Tipo codes into one list. A row whose Tipo matches none of
        /// the sections in this class, or is null, appears in no section and in no Saldo.
        /// </summary>
        public  ObservableCollection<Tributi> SezioneAltriEnti
        {
            get
            {
                return new ObservableCollection<Tributi>(tributi.Where(x => x.Tipo == "AE" || x.Tipo == "AI" || x.Tipo == "AP" || x.Tipo == "CL" || x.Tipo == "TA" || x.Tipo == "ENPAPI" || x.Tipo == "EPAP" || x.Tipo == "EPPI" || x.Tipo == "EN" || x.Tipo == "RP"|| x.Tipo =="INARCASSA" || x.Tipo == "ENPAB").OrderBy(o => o.Codice));
            }
        }

        private decimal saldoaltrienti;
        public decimal SaldoAltriEnti
        {
            get
            {
                saldoaltrienti = SezioneAltriEnti.Where(x => x.TipoImporto == "D").Select(s => s.Importo).Sum();
                saldoaltrienti -= SezioneAltriEnti.Where(x => x.TipoImporto != "D").Select(s => s.Importo).Sum();
                return saldoaltrienti;
            }

            set { saldoaltrienti = value; }
        }

        /// <summary>
        /// Holds a whole Aziende object. Nothing here keeps it in step with the IdAzienda number.
        /// </summary>
        private Aziende azienda;
        public Aziende Azienda
        {
            get { return azienda; }
            set
            {
                azienda = value;
                OnPropertyChanged("Azienda");
            }
        }
    }
}
