/*
 * Stores one record tied to IdRapportoLavoro with a total amount, a per-instalment amount and
 * count, the instalments and amount already operated, a start month and year, payee details and
 * two flags. Setters store their value and call the inherited OnPropertyChanged with the
 * property's name; no setter applies the LunghezzaMax or digit attributes. The indexer implements
 * IDataErrorInfo over eight required properties, recomputing the inherited IsValid flag across all
 * of them on each call while returning a message only for the column requested.
 */
using Libreria;
using System.ComponentModel;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// Instalment deduction attached to one employment. The indexer marks which of bridator fields are
    /// required.
    /// </summary>
    public class Rapportilavororatei : ZENRELORModel, IDataErrorInfo
    {

        private int id;
        /// <summary>
        /// IdRapportoLavoro links this record to its owner; the indexer counts 0 as missing, and
        /// negative ids pass.
        /// </summary>
        private int idrapportolavoro;
        /// <summary>
        /// Pratica, Descrizione and the payee strings carry LunghezzaMax limits that the setters do
        /// not apply.
        /// </summary>
        private string pratica;
        private string descrizione;
        /// <summary>
        /// Tipo, MesiApplicazione and Situazione carry LunghezzaMax(1) and must be non-empty for
        /// validation; any string of one or more characters satisfies the indexer.
        /// </summary>
        private string tipo;
        /// <summary>
        /// MeseInizio and AnnoInizio are nullable; the indexer rejects MeseInizio only when it is
        /// 0, and never checks AnnoInizio or the month range, so 13 is accepted.
        /// </summary>
        private int? meseinizio;
        private string mesiapplicazione;
        private string situazione;
        /// <summary>
        /// ImportoComplessivo is not nullable and is not validated, so its default of 0 passes.
        /// </summary>
        private decimal importocomplessivo;
        /// <summary>
        /// NumeroRate, ImportoRata, RateOperate and ImportoOperato are stored independently;
        /// nothing here checks, for example, that RateOperate stays at or below NumeroRate or that
        /// ImportoRata times NumeroRate matches ImportoComplessivo.
        /// </summary>
        private int? numerorate;
        private decimal? importorata;
        private int? rateoperate;
        private decimal? importooperato;
        private int? vocecedolino;
        /// <summary>
        /// The two sw flags are bool?, so each has three states, and neither is validated.
        /// </summary>
        private bool ? swdetrazioneimponibilprinevane;
        private bool? swdetrazioneimponibilefiscale;
        private int? annoinizio;
        private string nomebeneficiario;
        /// <summary>
        /// IbanBeneficiario is tagged LunghezzaMax(27); the setter performs no format or length
        /// check.
        /// </summary>
        private string ibanbeneficiario;
        private string causalebonifico;
        /// <summary>
        /// PercentualeTFR is the only decimal amount in this class without digit attributes.
        /// </summary>
        private decimal? percentualetfr;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdRapportoLavoro
        {
            get { return idrapportolavoro; }
            set
            {
                idrapportolavoro = value;
                OnPropertyChanged("IdRapportoLavoro");
            }
        }
        [LunghezzaMax(10)]
        public string Pratica
        {
            get { return pratica; }
            set
            {
                pratica = value;
                OnPropertyChanged("Pratica");
            }
        }
        [LunghezzaMax(40)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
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
        public int? MeseInizio
        {
            get { return meseinizio; }
            set
            {
                meseinizio = value;
                OnPropertyChanged("MeseInizio");
            }
        }
        [LunghezzaMax(1)]
        public string MesiApplicazione
        {
            get { return mesiapplicazione; }
            set
            {
                mesiapplicazione = value;
                OnPropertyChanged("MesiApplicazione");
            }
        }
        [LunghezzaMax(1)]
        public string Situazione
        {
            get { return situazione; }
            set
            {
                situazione = value;
                OnPropertyChanged("Situazione");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal ImportoComplessivo
        {
            get { return importocomplessivo; }
            set
            {
                importocomplessivo = value;
                OnPropertyChanged("ImportoComplessivo");
            }
        }
        public int? NumeroRate
        {
            get { return numerorate; }
            set
            {
                numerorate = value;
                OnPropertyChanged("NumeroRate");
            }
        }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImportoRata
        {
            get { return importorata; }
            set
            {
                importorata = value;
                OnPropertyChanged("ImportoRata");
            }
        }
        public int? RateOperate
        {
            get { return rateoperate; }
            set
            {
                rateoperate = value;
                OnPropertyChanged("RateOperate");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImportoOperato
        {
            get { return importooperato; }
            set
            {
                importooperato = value;
                OnPropertyChanged("ImportoOperato");
            }
        }
        /// <summary>
        /// VoceCedolino is a nullable int with no check here, so any value or null is stored.
        /// </summary>
        public int? VoceCedolino
        {
            get { return vocecedolino; }
            set
            {
                vocecedolino = value;
                OnPropertyChanged("VoceCedolino");
            }
        }
        public bool? swDetrazioneImponibilprineVane
        {
            get { return swdetrazioneimponibilprinevane; }
            set
            {
                swdetrazioneimponibilprinevane = value;
                OnPropertyChanged("swDetrazioneImponibilprineVane");
            }
        }
        public bool? swDetrazioneImponibileFiscale
        {
            get { return swdetrazioneimponibilefiscale; }
            set
            {
                swdetrazioneimponibilefiscale = value;
                OnPropertyChanged("swDetrazioneImponibileFiscale");
            }
        }
        public int? AnnoInizio
        {
            get { return annoinizio; }
            set
            {
                annoinizio = value;
                OnPropertyChanged("AnnoInizio");
            }
        }
        [LunghezzaMax(60)]
        public string NomeBeneficiario
        {
            get { return nomebeneficiario; }
            set
            {
                nomebeneficiario = value;
                OnPropertyChanged("NomeBeneficiario");
            }
        }
        [LunghezzaMax(27)]
        public string IbanBeneficiario
        {
            get { return ibanbeneficiario; }
            set
            {
                ibanbeneficiario = value;
                OnPropertyChanged("IbanBeneficiario");
            }
        }
        [LunghezzaMax(60)]
        public string CausaleBonifico
        {
            get { return causalebonifico; }
            set
            {
                causalebonifico = value;
                OnPropertyChanged("CausaleBonifico");
            }
        }
        public decimal? PercentualeTFR
        {
            get { return percentualetfr; }
            set
            {
                percentualetfr = value;
                OnPropertyChanged("PercentualeTFR");
            }
        }

        #region REGOLE DI VALIDAZIONE DEI DATI
        /// <summary>
        /// Error always returns null; messages come only from the indexer.
        /// </summary>
        public string Error { get { return null; } }

        /// <summary>
        /// Example: with Descrizione empty and Tipo "A", asking for "Tipo" returns null but leaves
        /// IsValid false, since the Descrizione check runs on every call.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Resetting IsValid first lets it return to true once every required field is set;
                // without it a past failure would stay.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string erroreReturn = null;
                if (IdRapportoLavoro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdRapportoLavoro")
                        erroreReturn = errore;
                }
                // IsNullOrEmpty catches null and "" but not whitespace, so a Descrizione of " "
                // passes.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        erroreReturn = errore;
                }
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo")
                        erroreReturn = errore;
                }
                // MeseInizio is int?, and a null int? compared with 0 gives false, so an unset
                // month passes; only an explicit 0 is flagged.
                if (MeseInizio == 0)
                {
                    IsValid = false;
                    if (columnName == "MeseInizio")
                        erroreReturn = errore;
                }
                if (string.IsNullOrEmpty(MesiApplicazione))
                {
                    IsValid = false;
                    if (columnName == "MesiApplicazione")
                        erroreReturn = errore;
                }
                if (string.IsNullOrEmpty(Situazione))
                {
                    IsValid = false;
                    if (columnName == "Situazione")
                        erroreReturn = errore;
                }
                // Same lifted comparison: NumeroRate null passes, 0 fails.
                if (NumeroRate == 0)
                {
                    IsValid = false;
                    if (columnName == "NumeroRate")
                        erroreReturn = errore;
                }
                // ImportoRata is decimal?, so 0 and 0.00 both equal 0 and fail, while null passes.
                if(ImportoRata == 0)
                {
                    IsValid = false;
                    if (columnName == "ImportoRata")
                        erroreReturn = errore;
                }

                // At most one message is returned, and only for the column whose name matches
                // exactly, case included.
                return erroreReturn;
            }
        }
        #endregion
    }
}
