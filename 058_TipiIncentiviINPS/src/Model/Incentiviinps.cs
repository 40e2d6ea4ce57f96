/*
 * Holds one incentive type as a bindable object. Each property setter stores the value and raises
 * OnPropertyChanged with the property's own name, so bound controls refresh. Length and digit
 * limits are declared as attributes on the properties, while the IDataErrorInfo members report an
 * error only for Codice.
 */
using Libreria;
using System.ComponentModel;
using TipiIncentiviINPS.VVModel;

namespace TipiIncentiviINPS.Model {
    /// <summary>
    /// Inherits OnPropertyChanged and IsValid from ZENRELORModel and implements IDataErrorInfo, so
    /// bound fields can query errors per property.
    /// </summary>
    public class Incentiviinps : ZENRELORModel, IDataErrorInfo {

        private string? codice;
        /// <summary>
        /// Codice is the key the provider uses to find, update and delete the stored row. Changing
        /// it on an existing item makes the next save insert a new row while the old one stays.
        /// </summary>
        [LunghezzaMax(4)]
        public string? Codice {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        private int? durata;
        public int? Durata {
            get { return durata; }
            set { durata = value; OnPropertyChanged("Durata"); }
        }
        private int? duratatd;
        public int? DurataTD {
            get { return duratatd; }
            set { duratatd = value; OnPropertyChanged("DurataTD"); }
        }
        private string? causalecorrente;
        [LunghezzaMax(4)]
        public string? CausaleCorrente {
            get { return causalecorrente; }
            set { causalecorrente = value; OnPropertyChanged("CausaleCorrente"); }
        }
        private string? causalearretrati;
        [LunghezzaMax(4)]
        public string? CausaleArretrati {
            get { return causalearretrati; }
            set { causalearretrati = value; OnPropertyChanged("CausaleArretrati"); }
        }
        private int? decorrenza;
        public int? Decorrenza {
            get { return decorrenza; }
            set { decorrenza = value; OnPropertyChanged("Decorrenza"); }
        }
        private int? mesixarretrati;
        public int? MesiXArretrati {
            get { return mesixarretrati; }
            set { mesixarretrati = value; OnPropertyChanged("MesiXArretrati"); }
        }
        private decimal? sogliamese;
        /// <summary>
        /// Both soglia properties declare CifreIntere(4) and CifreDecimali(2), while the
        /// percentages below declare 3 and 2; the indexer at the end does not check any of these
        /// limits.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? SogliaMese {
            get { return sogliamese; }
            set { sogliamese = value; OnPropertyChanged("SogliaMese"); }
        }

        private decimal? sogliagg;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? SogliaGG {
            get { return sogliagg; }
            set { sogliagg = value; OnPropertyChanged("SogliaGG"); }
        }
        private string? calcolo;
        [LunghezzaMax(255)]
        public string? Calcolo {
            get { return calcolo; }
            set { calcolo = value; OnPropertyChanged("Calcolo"); }
        }

        private string? descrizione;
        [LunghezzaMax(999)]
        public string? Descrizione {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private bool? swazzeramentodsud;
        /// <summary>
        /// The raised name must match the property name exactly, including the lowercase sw prefix,
        /// or bindings on this property are not notified.
        /// </summary>
        public bool? swAzzeramentoDSUD {
            get { return swazzeramentodsud; }
            set { swazzeramentodsud = value; OnPropertyChanged("swAzzeramentoDSUD"); }
        }

        private decimal? percentualectrdatore;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualeCtrDatore {
            get { return percentualectrdatore; }
            set { percentualectrdatore = value; OnPropertyChanged("PercentualeCtrDatore"); }
        }
        private decimal? percentualectrdatoretd;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualeCtrDatoreTD {
            get { return percentualectrdatoretd; }
            set { percentualectrdatoretd = value; OnPropertyChanged("PercentualeCtrDatoreTD"); }
        }

        private decimal? percentualeimponibilprinevane;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualeImponibilprineVane {
            get { return percentualeimponibilprinevane; }
            set { percentualeimponibilprinevane = value; OnPropertyChanged("PercentualeImponibilprineVane"); }
        }

        private string? causaleeccedenza;
        [LunghezzaMax(4)]
        public string? CausaleEccedenza {
            get { return causaleeccedenza; }
            set { causaleeccedenza = value; OnPropertyChanged("CausaleEccedenza"); }
        }

        private bool? swsottrazionegeco;
        public bool? swSottrazioneGECO {
            get { return swsottrazionegeco; }
            set { swsottrazionegeco = value; OnPropertyChanged("swSottrazioneGECO"); }
        }

        private bool? swsottrazionedsud;
        public bool? swSottrazioneDSUD {
            get { return swsottrazionedsud; }
            set { swsottrazionedsud = value; OnPropertyChanged("swSottrazioneDSUD"); }
        }
        private bool? swdodicesimo;
        public bool? swDodicesimo {
            get { return swdodicesimo; }
            set { swdodicesimo = value; OnPropertyChanged("swDodicesimo"); }
        }

        private bool? swcontrollomassimale;

        public bool? swControlloMassimale {
            get { return swcontrollomassimale; }
            set { swcontrollomassimale = value; OnPropertyChanged("swControlloMassimale"); }
        }

        private bool? swcontrollotrasformazione;

        public bool? swControlloTrasformazione {
            get { return swcontrollotrasformazione; }
            set { swcontrollotrasformazione = value; OnPropertyChanged("swControlloTrasformazione"); }
        }

        private bool? swcontrollomassimalemese;

        public bool? swControlloMassimaleMese {
            get { return swcontrollomassimalemese; }
            set { swcontrollomassimalemese = value; OnPropertyChanged("swControlloMassimaleMese"); }
        }

        /// <summary>
        /// Always null, so no object-level error exists; all reporting goes through the indexer.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// Queried per column name. It recomputes IsValid on every call, so IsValid reflects only
        /// whether Codice was empty at the latest query, whichever column was asked for.
        /// </summary>
        public string this[string columnName] {
            get {
                // Reset first, so a Codice filled in after an error makes IsValid true again on
                // the next query.
                IsValid = true;
                string ritorno = null;
                string noSpaceMessage = "Campo obbligatorio";

                // Only Codice is required. With Codice empty, a query for "Descrizione" sets
                // IsValid to false but returns null, while a query for "Codice" returns "Campo
                // obbligatorio".
                if (string.IsNullOrEmpty(Codice)) {
                    IsValid = false;
                    if (columnName == nameof(Codice)) ritorno = noSpaceMessage; //evita il popolamento di tutte le textbox
                }

                // Null means no error for the queried column.
                return ritorno;
            }
        }
    }
}
