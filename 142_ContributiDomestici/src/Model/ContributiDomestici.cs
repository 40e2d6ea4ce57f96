/*
 * Holds one year's domestic-contribution rates: hourly values and company, employee and Cuaf
 * shares for bands 1, 2, 3 and 24, plus four nullable TD shares. Each stored property writes its
 * field and then raises OnPropertyChanged through the ZENRELORModel base, so bound views are told
 * of the change. The Totale properties do not store their results. Each read sums the current
 * share fields, so a total always reflects the latest shares. The TD variants add the TD share
 * that belongs to the same band.
 */
namespace ContributiDomestici.Model
{
    public class ContributiDomestici:Libreria.ZENRELORModel
    {
        /// <summary>
        /// Anno is the key that GetContributi matches on. The provider fills it from each row's
        /// year.
        /// </summary>
        private int anno = 0;
        /// <summary>
        /// The hourly values are stored and shown but take no part in any total below.
        /// </summary>
        private decimal valoreorario1 = 0m;
        private decimal valoreorario2 = 0m;
        private decimal valoreorario3 = 0m;
        private decimal quotaazienda1 = 0m;
        private decimal quotaazienda2 = 0m;
        private decimal quotaazienda3 = 0m;
        private decimal quotacuaf1 = 0m;
        private decimal quotacuaf2 = 0m;
        private decimal quotacuaf3 = 0m;
        private decimal quotadipendente1 = 0m;
        private decimal quotadipendente2 = 0m;
        private decimal quotadipendente3 = 0m;
        private decimal quotaazienda24 = 0m;
        private decimal quotacuaf24 = 0m;
        private decimal quotadipendente24 = 0m;
        /// <summary>
        /// Only the TD shares are nullable, so the provider can copy a null from the data source.
        /// The TD totals pass them through Libreria.FunzioniNumeriche.ToDecimal rather than adding
        /// them directly as they do with the other shares.
        /// </summary>
        private decimal? quotatd1 = 0m;
        private decimal? quotatd2 = 0m;
        private decimal? quotatd3 = 0m;
        /// <summary>
        /// quotatd4 is not tied to band 4. The band 24 TD totals read it.
        /// </summary>
        private decimal? quotatd4 = 0m;

        /// <summary>
        /// These are backing fields for the total setters. No getter reads them, because each total
        /// is computed from the share fields instead.
        /// </summary>
        private decimal totalecuaf1 = 0m;
        private decimal totalecuaf2 = 0m;
        private decimal totalecuaf3 = 0m;
        private decimal totalenocuaf1 = 0m;
        private decimal totalenocuaf2 = 0m;
        private decimal totalenocuaf3 = 0m;
        private decimal totalecuaf24 = 0m;
        private decimal totalenocuaf24 = 0m;


        /// <summary>
        /// These work the same way for the TD totals: they are written by the setters and never
        /// read by the getters.
        /// </summary>
        private decimal totalecuaf1td = 0m;
        private decimal totalecuaf2td = 0m;
        private decimal totalecuaf3td = 0m;
        private decimal totalenocuaf1td = 0m;
        private decimal totalenocuaf2td = 0m;
        private decimal totalenocuaf3td = 0m;
        private decimal totalecuaf24td = 0m;
        private decimal totalenocuaf24td = 0m;

        //VV PROPRIETA
        public int Anno
        {
            get => anno; set
            {
                anno = value;
                OnPropertyChanged(nameof(Anno));
            }
        }
        /// <summary>
        /// Each rate property carries the Libreria attributes CifreIntere(2) and CifreDecimali(2).
        /// The setters themselves check nothing, so any decimal value is stored as given.
        /// </summary>
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal ValoreOrario1
        {
            get => valoreorario1; set
            {
                valoreorario1 = value;
                OnPropertyChanged(nameof(ValoreOrario1));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal ValoreOrario2
        {
            get => valoreorario2; set
            {
                valoreorario2 = value;
                OnPropertyChanged(nameof(ValoreOrario2));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal ValoreOrario3
        {
            get => valoreorario3; set
            {
                valoreorario3 = value;
                OnPropertyChanged(nameof(ValoreOrario3));
            }
        }
        /// <summary>
        /// QuotaAzienda, QuotaDipendente and QuotaCuaf for one band feed that band's totals. For
        /// example, QuotaAzienda1 feeds TotaleCuaf1, TotaleNoCuaf1 and their TD forms.
        /// </summary>
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal QuotaAzienda1
        {
            get => quotaazienda1; set
            {
                quotaazienda1 = value;
                OnPropertyChanged(nameof(QuotaAzienda1));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal QuotaAzienda2
        {
            get => quotaazienda2; set
            {
                quotaazienda2 = value;
                OnPropertyChanged(nameof(QuotaAzienda2));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal QuotaAzienda3
        {
            get => quotaazienda3; set
            {
                quotaazienda3 = value;
                OnPropertyChanged(nameof(QuotaAzienda3));
            }
        }
        /// <summary>
        /// The Cuaf shares are added only to the TotaleCuaf totals and left out of every
        /// TotaleNoCuaf total.
        /// </summary>
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal QuotaCuaf1
        {
            get => quotacuaf1; set
            {
                quotacuaf1 = value;
                OnPropertyChanged(nameof(QuotaCuaf1));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal QuotaCuaf2
        {
            get => quotacuaf2; set
            {
                quotacuaf2 = value;
                OnPropertyChanged(nameof(QuotaCuaf2));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal QuotaCuaf3
        {
            get => quotacuaf3; set
            {
                quotacuaf3 = value;
                OnPropertyChanged(nameof(QuotaCuaf3));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal QuotaDipendente1
        {
            get => quotadipendente1; set
            {
                quotadipendente1 = value;
                OnPropertyChanged(nameof(QuotaDipendente1));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal QuotaDipendente2
        {
            get => quotadipendente2; set
            {
                quotadipendente2 = value;
                OnPropertyChanged(nameof(QuotaDipendente2));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal QuotaDipendente3
        {
            get => quotadipendente3; set
            {
                quotadipendente3 = value;
                OnPropertyChanged(nameof(QuotaDipendente3));
            }
        }
        /// <summary>
        /// Band 24 has its own three shares, which are summed separately from bands 1 to 3.
        /// </summary>
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal QuotaAzienda24
        {
            get => quotaazienda24; set
            {
                quotaazienda24 = value;
                OnPropertyChanged(nameof(QuotaAzienda24));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal QuotaCuaf24
        {
            get => quotacuaf24; set
            {
                quotacuaf24 = value;
                OnPropertyChanged(nameof(QuotaCuaf24));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal QuotaDipendente24
        {
            get => quotadipendente24; set
            {
                quotadipendente24 = value;
                OnPropertyChanged(nameof(QuotaDipendente24));
            }
        }
        /// <summary>
        /// The TD shares start at zero, like the other fields, unless a null is assigned.
        /// </summary>
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaTD1
        {
            get => quotatd1; set
            {
                quotatd1 = value;
                OnPropertyChanged(nameof(QuotaTD1));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaTD2
        {
            get => quotatd2; set
            {
                quotatd2 = value;
                OnPropertyChanged(nameof(QuotaTD2));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaTD3
        {
            get => quotatd3; set
            {
                quotatd3 = value;
                OnPropertyChanged(nameof(QuotaTD3));
            }
        }
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaTD4
        {
            get => quotatd4; set
            {
                quotatd4 = value;
                OnPropertyChanged(nameof(QuotaTD4));
            }
        }
        /// <summary>
        /// Example: with QuotaAzienda1 = 1.50, QuotaDipendente1 = 0.40 and QuotaCuaf1 = 0.01,
        /// TotaleCuaf1 reads 1.91. Bands 2 and 3 follow the same pattern with their own fields.
        /// </summary>
        public decimal TotaleCuaf1 { get => quotaazienda1 + quotadipendente1 + quotacuaf1; set => totalecuaf1 = value; }
        public decimal TotaleCuaf2 { get => quotaazienda2 + quotadipendente2 + quotacuaf2; set => totalecuaf2 = value; }
        public decimal TotaleCuaf3 { get => quotaazienda3 + quotadipendente3 + quotacuaf3; set => totalecuaf3 = value; }
        /// <summary>
        /// This is the same sum without the Cuaf share. With the numbers above, TotaleNoCuaf1 reads
        /// 1.90. The difference from TotaleCuaf1 is always exactly QuotaCuaf1.
        /// </summary>
        public decimal TotaleNoCuaf1 { get => quotaazienda1 + quotadipendente1; set => totalenocuaf1 = value; }
        public decimal TotaleNoCuaf2 { get => quotaazienda2 + quotadipendente2; set => totalenocuaf2 = value; }
        public decimal TotaleNoCuaf3 { get => quotaazienda3 + quotadipendente3; set => totalenocuaf3 = value; }
        /// <summary>
        /// The band 24 totals use only the 24-suffixed shares. With all three at zero, both read 0.
        /// </summary>
        public decimal TotaleCuaf24 { get => quotaazienda24 + quotadipendente24 + quotacuaf24; set => totalecuaf24 = value; }
        public decimal TotaleNoCuaf24 { get => quotaazienda24 + quotadipendente24; set => totalenocuaf24 = value; }


        /// <summary>
        /// With the band 1 numbers above and QuotaTD1 = 0.10, TotaleCuaf1TD reads 2.01 and
        /// TotaleNoCuaf1TD reads 2.00. With QuotaTD1 at zero, each equals its non-TD total.
        /// </summary>
        public decimal TotaleCuaf1TD { get => quotaazienda1 + quotadipendente1 + quotacuaf1 + Libreria.FunzioniNumeriche.ToDecimal(quotatd1); set => totalecuaf1td = value; }
        public decimal TotaleCuaf2TD { get => quotaazienda2 + quotadipendente2 + quotacuaf2 + Libreria.FunzioniNumeriche.ToDecimal(quotatd2); set => totalecuaf2td = value; }
        public decimal TotaleCuaf3TD { get => quotaazienda3 + quotadipendente3 + quotacuaf3 + Libreria.FunzioniNumeriche.ToDecimal(quotatd3); set => totalecuaf3td = value; }
        public decimal TotaleNoCuaf1TD { get => quotaazienda1 + quotadipendente1 + Libreria.FunzioniNumeriche.ToDecimal(quotatd1); set => totalenocuaf1td = value; }
        public decimal TotaleNoCuaf2TD { get => quotaazienda2 + quotadipendente2 + Libreria.FunzioniNumeriche.ToDecimal(quotatd2); set => totalenocuaf2td = value; }
        public decimal TotaleNoCuaf3TD { get => quotaazienda3 + quotadipendente3 + Libreria.FunzioniNumeriche.ToDecimal(quotatd3); set => totalenocuaf3td = value; }
        /// <summary>
        /// Band 24 takes bridator surcharge from QuotaTD4, not from a field with a 24 suffix.
        /// </summary>
        public decimal TotaleCuaf24TD { get => quotaazienda24 + quotadipendente24 + quotacuaf24 + Libreria.FunzioniNumeriche.ToDecimal(quotatd4); set => totalecuaf24td = value; }
        /// <summary>
        /// Like TotaleCuaf24TD, this adds QuotaTD4, so the two band 24 TD totals also differ only
        /// by QuotaCuaf24.
        /// </summary>
        public decimal TotaleNoCuaf24TD { get => quotaazienda24 + quotadipendente24 + Libreria.FunzioniNumeriche.ToDecimal(quotatd4); set => totalenocuaf24td = value; }
    }
}
