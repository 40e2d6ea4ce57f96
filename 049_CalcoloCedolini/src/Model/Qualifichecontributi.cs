/*
 * Bindable set of rates for one IdQualifica from one Decorrenza: ten nullable Ctr rates with
 * notifying setters, plus five auto-properties. Each notifying setter stores and then raises
 * OnPropertyChanged through ZENRELORModel. Nothing here sums or validates the rates, and CtrTotale
 * and CtrComplessivo are not derived from them in this class.
 */
using Libreria;
using System;

namespace CalcoloCedolini.Model
{
    public class Qualifichecontributi : ZENRELORModel
    {
        int id;

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// IdQualifica is a plain key; the class keeps no reference back to a Qualifiche object.
        /// </summary>
        int idqualifica;

        public int IdQualifica
        {
            get
            {
                return idqualifica;
            }

            set
            {
                idqualifica = value;
                OnPropertyChanged(nameof(IdQualifica));
            }
        }

        /// <summary>
        /// Non-nullable, so an unset Decorrenza is DateTime.MinValue and sorts before any real date
        /// in a comparison.
        /// </summary>
        DateTime decorrenza;

        public DateTime Decorrenza
        {
            get
            {
                return decorrenza;
            }

            set
            {
                decorrenza = value;
                OnPropertyChanged(nameof(Decorrenza));
            }
        }

        /// <summary>
        /// Every Ctr rate is decimal?, so null means not given, apart from a rate of 0; lifted
        /// arithmetic with a null operand gives null, not 0.
        /// </summary>
        decimal? ctrivs;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrIvs
        {
            get
            {
                return ctrivs;
            }

            set
            {
                ctrivs = value;
                OnPropertyChanged(nameof(CtrIvs));
            }
        }

        decimal? ctrds;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrDs
        {
            get
            {
                return ctrds;
            }

            set
            {
                ctrds = value;
                OnPropertyChanged(nameof(CtrDs));
            }
        }

        decimal? ctrtfr;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrTfr
        {
            get
            {
                return ctrtfr;
            }

            set
            {
                ctrtfr = value;
                OnPropertyChanged(nameof(CtrTfr));
            }
        }

        decimal? ctrcuaf;
        
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrCuaf
        {
            get
            {
                return ctrcuaf;
            }

            set
            {
                ctrcuaf = value;
                OnPropertyChanged(nameof(CtrCuaf));
            }
        }

        decimal? ctrcig;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrCig
        {
            get
            {
                return ctrcig;
            }

            set
            {
                ctrcig = value;
                OnPropertyChanged(nameof(CtrCig));
            }
        }

        decimal? ctrmalattia;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrMalattia
        {
            get
            {
                return ctrmalattia;
            }

            set
            {
                ctrmalattia = value;
                OnPropertyChanged(nameof(CtrMalattia));
            }
        }

        decimal? ctrmaternita;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrMaternita
        {
            get
            {
                return ctrmaternita;
            }

            set
            {
                ctrmaternita = value;
                OnPropertyChanged(nameof(CtrMaternita));
            }
        }

        decimal? ctraggiuntivo1;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrAggiuntivo1
        {
            get
            {
                return ctraggiuntivo1;
            }

            set
            {
                ctraggiuntivo1 = value;
                OnPropertyChanged(nameof(CtrAggiuntivo1));
            }
        }

        decimal? ctraggiuntivo2;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrAggiuntivo2
        {
            get
            {
                return ctraggiuntivo2;
            }

            set
            {
                ctraggiuntivo2 = value;
                OnPropertyChanged(nameof(CtrAggiuntivo2));
            }
        }

        /// <summary>
        /// CtrLavoratore is a notifying nullable rate, while CtrIvsLavoratore at the end is a
        /// nullable auto-property; the two can be null independently.
        /// </summary>
        decimal? ctrlavoratore;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrLavoratore
        {
            get
            {
                return ctrlavoratore;
            }

            set
            {
                ctrlavoratore = value;
                OnPropertyChanged(nameof(CtrLavoratore));
            }
        }

        /// <summary>
        /// These five raise no notification when changed. The first four are non-nullable and
        /// default to 0, so an unset total reads as 0 rather than null, unlike the Ctr rates above.
        /// </summary>
        public decimal CtrMarche { get; set; }
        public decimal CtrTotale { get; set; }
        public decimal CtrComplessivo { get; set; }
        public decimal AliquotaRiduzione { get; set; }
        public decimal? CtrIvsLavoratore { get; set; }
    }
}
