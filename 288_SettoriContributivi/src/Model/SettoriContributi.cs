/*
 * Holds one dated set of sector-level contribution rates, tied to a sector by IdSettore and to a
 * start date by Decorrenza. Most values are nullable decimals, four of them paired with a short
 * code string, and two are reductions. Unlike QualificheContributi it works out no total, and its
 * IDataErrorInfo members impose no rules. DecorrenzaVis mirrors Decorrenza as short-date text and
 * is refreshed by the Decorrenza setter.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace SettoriContributivi.Model
{
    public class SettoriContributi : ZENRELORModel, IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idsettore;

        /// <summary>
        /// Neither this key nor Decorrenza is checked here, so two rows with the same sector and
        /// date can exist side by side in memory.
        /// </summary>
        public int IdSettore
        {
            get { return idsettore; }
            set { idsettore = value; OnPropertyChanged("IdSettore"); }
        }
        private DateTime decorrenza;

        /// <summary>
        /// A value type, so an unset start date is DateTime.MinValue rather than null.
        /// </summary>
        public DateTime Decorrenza
        {
            get { return decorrenza; }
            // Also raises DecorrenzaVis, which has no setter and would otherwise keep showing the
            // old date.
            set { decorrenza = value; OnPropertyChanged("Decorrenza"); OnPropertyChanged("DecorrenzaVis"); }
        }
        public string DecorrenzaVis
        {
            // Formatted with the current culture on each read and never parsed back, so edits must
            // go through Decorrenza.
            get { return decorrenza.ToShortDateString(); }
        }

        private decimal? ctrcigstraordinaria;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrCigStraordinaria
        {
            get { return ctrcigstraordinaria; }
            set { ctrcigstraordinaria = value; OnPropertyChanged("CtrCigStraordinaria"); }
        }

        private decimal? ctrcigstraordinariadipendente;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrCigStraordinariaDipendente
        {
            get { return ctrcigstraordinariadipendente; }
            set { ctrcigstraordinariadipendente = value; OnPropertyChanged("CtrCigStraordinariaDipendente"); }
        }

        private decimal? ctrmobilita;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrMobilita
        {
            get { return ctrmobilita; }
            set { ctrmobilita = value; OnPropertyChanged("CtrMobilita"); }
        }

        private decimal? ctrcigordinariaaggiuntiva;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrCigOrdinariaAggiuntiva
        {
            get { return ctrcigordinariaaggiuntiva; }
            set { ctrcigordinariaaggiuntiva = value; OnPropertyChanged("CtrCigOrdinariaAggiuntiva"); }
        }

        private decimal? ctrmalattiaaggiuntivo;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrMalattiaAggiuntivo
        {
            get { return ctrmalattiaaggiuntivo; }
            set { ctrmalattiaaggiuntivo = value; OnPropertyChanged("CtrMalattiaAggiuntivo"); }
        }

        private decimal? ctraddizionalecgo;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrAddizionaleCgo
        {
            get { return ctraddizionalecgo; }
            set { ctraddizionalecgo = value; OnPropertyChanged("CtrAddizionaleCgo"); }
        }

        private string codicectraddizionalecgo;
        /// <summary>
        /// From here on, each additional rate comes with its own code; the two are set
        /// independently, and nothing requires a code when a rate is present, or the reverse.
        /// </summary>
        [LunghezzaMax(4)] public string CodiceCtrAddizionaleCgo
        {
            get { return codicectraddizionalecgo; }
            set { codicectraddizionalecgo = value; OnPropertyChanged("CodiceCtrAddizionaleCgo"); }
        }

        private decimal? ctraddizionalecgo50;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrAddizionaleCgo50
        {
            get { return ctraddizionalecgo50; }
            set { ctraddizionalecgo50 = value; OnPropertyChanged("CtrAddizionaleCgo50"); }
        }

        private string codicectraddizionalecgo50;
        [LunghezzaMax(4)] public string CodiceCtrAddizionaleCgo50
        {
            get { return codicectraddizionalecgo50; }
            set { codicectraddizionalecgo50 = value; OnPropertyChanged("CodiceCtrAddizionaleCgo50"); }
        }

        private decimal? ctraddizionalecgs;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrAddizionaleCgs
        {
            get { return ctraddizionalecgs; }
            set { ctraddizionalecgs = value; OnPropertyChanged("CtrAddizionaleCgs"); }
        }

        private string codicectraddizionalecgs;
        [LunghezzaMax(4)] public string CodiceCtrAddizionaleCgs
        {
            get { return codicectraddizionalecgs; }
            set { codicectraddizionalecgs = value; OnPropertyChanged("CodiceCtrAddizionaleCgs"); }
        }

        private decimal? ctraddizionalecgs50;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrAddizionaleCgs50
        {
            get { return ctraddizionalecgs50; }
            set { ctraddizionalecgs50 = value; OnPropertyChanged("CtrAddizionaleCgs50"); }
        }

        private string codicectraddizionalecgs50;
        [LunghezzaMax(4)] public string CodiceCtrAddizionaleCgs50
        {
            get { return codicectraddizionalecgs50; }
            set { codicectraddizionalecgs50 = value; OnPropertyChanged("CodiceCtrAddizionaleCgs50"); }
        }

        private decimal? riduzionecuaf;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? RiduzioneCuaf
        {
            get { return riduzionecuaf; }
            set { riduzionecuaf = value; OnPropertyChanged("RiduzioneCuaf"); }
        }

        private decimal? riduzioneedili;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? RiduzioneEdili
        {
            get { return riduzioneedili; }
            set { riduzioneedili = value; OnPropertyChanged("RiduzioneEdili"); }
        }

        private decimal? ctraddizionaleaspi;
        [CifreIntere(1)]
        [CifreDecimali(2)]
        public decimal? CtrAddizionaleAspi
        {
            get { return ctraddizionaleaspi; }
            set { ctraddizionaleaspi = value; OnPropertyChanged("CtrAddizionaleAspi"); }
        }


        /// <summary>
        /// Always null: no record-level error is ever reported.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// No per-column rules: each call sets IsValid to true and returns null, so binding never
        /// flags a field of this row.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string error = null;

                return error;
            }
        }
    }
}
