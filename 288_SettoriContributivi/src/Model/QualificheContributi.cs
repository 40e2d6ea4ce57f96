/*
 * Holds one dated set of contribution rates for a qualification, linked by IdQualifica and listed
 * in Qualifiche.ListaContributi. The rates are nullable decimals, and CtrTotale works out a sum of
 * nine of them on each read. DecorrenzaVis formats the start date for display and is refreshed by
 * the Decorrenza setter. The IDataErrorInfo members impose no rules: every column reports no error
 * and IsValid is set to true.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace SettoriContributivi.Model
{
    public class QualificheContributi : ZENRELORModel, IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idqualifica;

        public int IdQualifica
        {
            get { return idqualifica; }
            set { idqualifica = value; OnPropertyChanged("IdQualifica"); }
        }
        /// <summary>
        /// A value type, so an unset start date is DateTime.MinValue rather than null, and
        /// DecorrenzaVis then shows that date.
        /// </summary>
        private DateTime decorrenza;

        public DateTime Decorrenza
        {
            get { return decorrenza; }
            // Also raises DecorrenzaVis, because that property has no setter and a binding to it
            // would otherwise keep the old text.
            set { decorrenza = value; OnPropertyChanged("Decorrenza"); OnPropertyChanged("DecorrenzaVis"); }
        }
        public string DecorrenzaVis
        {
            // Formatted with the current culture's short date pattern on every read, so the same
            // date can appear differently under other regional settings.
            get { return decorrenza.ToShortDateString(); }
        }

        private decimal? ctrivs;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrIvs
        {
            get { return ctrivs; }
            set { ctrivs = value; OnPropertyChanged("CtrIvs"); }
        }

        private decimal? ctrds;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrDs
        {
            get { return ctrds; }
            set { ctrds = value; OnPropertyChanged("CtrDs"); }
        }

        private decimal? ctrtfr;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrTfr
        {
            get { return ctrtfr; }
            set { ctrtfr = value; OnPropertyChanged("CtrTfr"); }
        }

        private decimal? ctrcuaf;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrCuaf
        {
            get { return ctrcuaf; }
            set { ctrcuaf = value; OnPropertyChanged("CtrCuaf"); }
        }

        private decimal? ctrcig;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrCig
        {
            get { return ctrcig; }
            set { ctrcig = value; OnPropertyChanged("CtrCig"); }
        }

        private decimal? ctrmalattia;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrMalattia
        {
            get { return ctrmalattia; }
            set { ctrmalattia = value; OnPropertyChanged("CtrMalattia"); }
        }

        private decimal? ctrmaternita;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrMaternita
        {
            get { return ctrmaternita; }
            set { ctrmaternita = value; OnPropertyChanged("CtrMaternita"); }
        }

        private decimal? ctraggiuntivo1;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrAggiuntivo1
        {
            get { return ctraggiuntivo1; }
            set { ctraggiuntivo1 = value; OnPropertyChanged("CtrAggiuntivo1"); }
        }

        private decimal? ctraggiuntivo2;
        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrAggiuntivo2
        {
            get { return ctraggiuntivo2; }
            set { ctraggiuntivo2 = value; OnPropertyChanged("CtrAggiuntivo2"); }
        }

        /// <summary>
        /// Left out of CtrTotale, so changing it never changes the total.
        /// </summary>
        private decimal? ctrlavoratore;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CtrLavoratore
        {
            get { return ctrlavoratore; }
            set { ctrlavoratore = value; OnPropertyChanged("CtrLavoratore"); }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)] public decimal? CtrTotale
        {
            get 
            {
                // Starts at zero rather than null, since adding a null decimal? would turn the
                // whole sum null; that is also why each term is guarded.
                decimal? tot = decimal.Zero;
                if (ctrivs != null)
                    tot = tot + ctrivs;
                if (ctrds != null)
                    tot = tot + ctrds;
                if (ctrtfr != null)
                    tot = tot + ctrtfr;
                if (ctrcuaf != null)
                    tot = tot + ctrcuaf;
                if (ctrcig != null)
                    tot = tot + ctrcig;
                if (ctrmalattia != null)
                    tot = tot + ctrmalattia;
                if (ctrmaternita != null)
                    tot = tot + ctrmaternita;
                if (ctraggiuntivo1 != null)
                    tot = tot + ctraggiuntivo1;
                if (ctraggiuntivo2 != null)
                    tot = tot + ctraggiuntivo2;
                // Turns a zero result into null, so an explicit zero total cannot be told apart
                // from having no rates at all.
                if (tot == decimal.Zero)
                    tot = null;
                return tot;

            }
        }

        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// No field-level rules: each call sets IsValid to true and returns null for every column.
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
