/*
 * Serviziquote is one dated row of four optional department quotas for a service, held in
 * Servizi.ListaQuote. Setters notify by property name, and no check ties the quotas to each other
 * or to a total.
 */
using Libreria;
using System;

namespace RiassuntoGiornaliero.Model
{
    public class Serviziquote: ZENRELORModel
    {
        private DateTime datadecorrenza;
        /// <summary>
        /// Each quota is nullable, so an unset quota stays null instead of reading as 0.
        /// </summary>
        private Nullable<decimal> quotareparto01;
        private Nullable<decimal> quotareparto02;
        private Nullable<decimal> quotareparto03;
        private Nullable<decimal> quotareparto04;
        public System.DateTime DataDecorrenza { get { return this.datadecorrenza; } set { this.datadecorrenza = value; OnPropertyChanged("DataDecorrenza"); } }
        public Nullable<decimal> QuotaReparto01 { get { return this.quotareparto01; } set { this.quotareparto01 = value; OnPropertyChanged("QuotaReparto01"); } }
        public Nullable<decimal> QuotaReparto02 { get { return this.quotareparto02; } set { this.quotareparto02 = value; OnPropertyChanged("QuotaReparto02"); } }
        public Nullable<decimal> QuotaReparto03 { get { return this.quotareparto03; } set { this.quotareparto03 = value; OnPropertyChanged("QuotaReparto03"); } }
        public Nullable<decimal> QuotaReparto04 { get { return this.quotareparto04; } set { this.quotareparto04 = value; OnPropertyChanged("QuotaReparto04"); } }
    }
}
