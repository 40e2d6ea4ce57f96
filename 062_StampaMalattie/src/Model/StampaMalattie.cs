/*
 * Holds one record for the StampaMalattie printouts: employee and company identity, period dates,
 * gross pay and accrual amounts kept separately for the Impiegati and Operai sets, five day
 * counts, and six numbered slots of Indennizate, NonIndennizate, PeriodoDal, PeriodoAl, Importo
 * and Perc values. Each settable property stores its backing field and raises OnPropertyChanged
 * under its own name, and each read-only property recomputes on every read. The day counts add up
 * to TotaleGiornate, which swSesteGiornate can raise by a fifth into TotaleGenerale.
 * TotaleGenerale is the fallback divisor for both gross-pay quotas, and each quota plus its
 * accrual quota gives the average pay. Setting an input notifies only that input, never the values
 * derived from it.
 */
using System;
using Libreria;

namespace StampaMalattie.Model;

/// <summary>
/// Classe del Risultato della ricerca
/// </summary>
 
    public class StampaMalattie : ZENRELORModel
    {
        /// <summary>
        /// Backing fields for the properties below, each written only by its own setter, which is
        /// where the change notification is raised.
        /// </summary>
        private string dipendente;
        private DateTime? datanascita;
        private string ditta;
        private string mesedi;
        private string indirizzo;
        /// <summary>
        /// periododa, iniziomalattia and the two periodoretribuzione fields are non-nullable, so an
        /// unset one reads as DateTime.MinValue rather than null, while periodoa can stay null.
        /// </summary>
        private DateTime periododa;
        private DateTime? periodoa;
        private int giorni;
        private DateTime iniziomalattia;
        private DateTime periodoretribuzioneda;
        private DateTime periodoretribuzionea;
        private decimal? lordaimpiegati;
        private decimal? rateomensilelordooperai;
        private decimal? rateomensilelordoimpiegati;
        private decimal? lordaoperai;
        private int? lavorate;
        private int? festegodute;
        private int? feriegodute;
        private int? permessi;
        private int? altregiornate;
        /// <summary>
        /// Non-nullable, unlike the other amounts, so it reads 0 until set.
        /// </summary>
        private decimal venticinquesimorateo;
        /// <summary>
        /// Slot fields come in six parallel groups numbered 1 to 6; a slot's Indennizate,
        /// NonIndennizate, PeriodoDal, PeriodoAl, Importo and Perc values share its number, though
        /// the declarations below are not in slot order.
        /// </summary>
        private int? indennizate1;
        private int? nonindennizate1;
        private DateTime? periododal1;
        private DateTime? periodoal1;
        private decimal? importo1;
        private int? indennizate2;
        private int? nonindennizate2;
        private DateTime? periododal2;
        private DateTime? periodoal2;
        private decimal? importo2;
        private decimal? importo3;
        private int? indennizate3;
        private int? indennizate4;
        private int? nonindennizate3;
        private int? nonindennizate4;
        private DateTime? periododal3;
        private DateTime? periododal4;
        private DateTime? periodoal3;
        private DateTime? periodoal4;
        private decimal? importo4;
        private int? indennizate5;
        private int? nonindennizate5;
        private DateTime? periododal5;
        private DateTime? periodoal5;
        private decimal? importo5;
        private int? indennizate6;
        private int? nonindennizate6;
        private DateTime? periododal6;
        private DateTime? periodoal6;
        private decimal? importo6;
        /// <summary>
        /// A null divisorequota field lets the matching DivisoreQuota getter fall back to
        /// TotaleGenerale; the divisorerateo fields have no fallback.
        /// </summary>
        private decimal? divisorequotaimpiegati;
        private decimal? divisorerateooperai;
        private decimal? divisorerateoimpiegati;
        private decimal? divisorequotaoperai;
        private string perc1;
        private string perc2;
        private string perc3;
        private string perc4;
        private string perc5;
        private string perc6;
        /// <summary>
        /// Defaults to false, which keeps SesteGiornate at 0 until the flag is set.
        /// </summary>
        private bool swsestegiornate;

        /// <summary>
        /// IdRapporto and Matricola are auto-properties and, unlike the rest, raise no change
        /// notification when set.
        /// </summary>
        public int IdRapporto { get; set; }

        public int Matricola { get; set; }

        /// <summary>
        /// Settable properties follow one pattern: store the value, then raise OnPropertyChanged
        /// with the property name as a string literal, which must be changed along with the
        /// property if it is renamed so that bindings keep receiving the notification.
        /// </summary>
        public string Dipendente
        {
            get
            {
                return dipendente;
            }
            set
            {
                dipendente = value;
                this.OnPropertyChanged("Dipendente");
            }
        }

        /// <summary>
        /// Nullable, so a record can be built without a birth date.
        /// </summary>
        public DateTime? DataNascita
        {
            get
            {
                return datanascita;
            }
            set
            {
                datanascita = value;
                this.OnPropertyChanged("DataNascita");
            }
        }


        public string Ditta
        {
            get
            {
                return ditta;
            }
            set
            {
                ditta = value;
                this.OnPropertyChanged("Ditta");
            }
        }

        /// <summary>
        /// Held as text, not as a date or month number; nothing in this class parses it.
        /// </summary>
        public string MeseDi
        {
            get
            {
                return mesedi;
            }
            set
            {
                mesedi = value;
                this.OnPropertyChanged("MeseDi");
            }
        }

        public string Indirizzo
        {
            get
            {
                return indirizzo;
            }
            set
            {
                indirizzo = value;
            }
        }

        public DateTime PeriodoDa
        {
            get
            {
                return periododa;
            }
            set
            {
                periododa = value;
                this.OnPropertyChanged("PeriodoDa");
            }
        }

        /// <summary>
        /// Nullable, unlike PeriodoDa, so a record can carry a start date without an end date.
        /// </summary>
        public DateTime? PeriodoA
        {
            get
            {
                return periodoa;
            }
            set
            {
                periodoa = value;
                this.OnPropertyChanged("PeriodoA");
            }
        }

        /// <summary>
        /// Stored as given; nothing in this class derives it from PeriodoDa and PeriodoA or checks
        /// it against them.
        /// </summary>
        public int Giorni
        {
            get
            {
                return giorni;
            }
            set
            {
                giorni = value;
                this.OnPropertyChanged("Giorni");
            }
        }

        /// <summary>
        /// Non-nullable, so reading it before it is set gives DateTime.MinValue.
        /// </summary>
        public DateTime InizioMalattia
        {
            get
            {
                return iniziomalattia;
            }
            set
            {
                iniziomalattia = value;
                this.OnPropertyChanged("InizioMalattia");
            }
        }

        /// <summary>
        /// PeriodoRetribuzioneDa and PeriodoRetribuzioneA are stored independently; no check keeps
        /// the start before the end.
        /// </summary>
        public DateTime PeriodoRetribuzioneDa
        {
            get
            {
                return periodoretribuzioneda;
            }
            set
            {
                periodoretribuzioneda = value;
                this.OnPropertyChanged("PeriodoRetribuzioneDa");
            }
        }

        public DateTime PeriodoRetribuzioneA
        {
            get
            {
                return periodoretribuzionea;
            }
            set
            {
                periodoretribuzionea = value;
                this.OnPropertyChanged("PeriodoRetribuzioneA");
            }
        }

        /// <summary>
        /// A null value makes DivisoImpiegati, and through it RetribuzioneMediaImpiegati, return
        /// null, and stops DivisoreQuotaImpiegati from falling back to TotaleGenerale.
        /// </summary>
        public decimal? LordaImpiegati
        {
            get
            {
                return lordaimpiegati;
            }
            set
            {
                lordaimpiegati = value;
                this.OnPropertyChanged("LordaImpiegati");
            }
        }

        /// <summary>
        /// Read-only and recomputed on every read, so it follows any later change to
        /// LordaImpiegati, the day counts or the divisor.
        /// </summary>
        public decimal? DivisoImpiegati
        {
            get
            {
                {
                    // When LordaImpiegati has a value, DivisoreQuotaImpiegati returns either its
                    // stored value or TotaleGenerale, so the cast below never meets null. Example:
                    // LordaImpiegati 2000 with no divisor set and TotaleGenerale 31.20 gives 2000
                    // / 31.20 = 64.1025…, rounded to 64.10. A divisor of 0 makes the decimal
                    // division throw DivideByZeroException.
                    if (LordaImpiegati == null)
                        return null;
                    else
                        return Math.Round((decimal)LordaImpiegati / (decimal)DivisoreQuotaImpiegati, 2);
                }
            }
        }

        /// <summary>
        /// Needs both DivisoImpiegati and DivisoRateoImpiegati; if either is null the average is
        /// null rather than a partial sum. Each part passes through FunzioniNumeriche.ToDecimal
        /// before the addition, and the sum is not rounded again.
        /// </summary>
        public decimal? RetribuzioneMediaImpiegati
        {
            get
            {
                if (DivisoImpiegati != null && DivisoRateoImpiegati != null)
                    return FunzioniNumeriche.ToDecimal(DivisoImpiegati) + FunzioniNumeriche.ToDecimal(DivisoRateoImpiegati);
                else
                    return null;
            }
        }

        /// <summary>
        /// Same rule as RetribuzioneMediaImpiegati, built from DivisoOperai and DivisoRateoOperai.
        /// </summary>
        public decimal? RetribuzioneMediaOperai
        {
            get
            {
                if (DivisoOperai != null && DivisoRateoOperai != null)
                    return FunzioniNumeriche.ToDecimal(DivisoOperai) + FunzioniNumeriche.ToDecimal(DivisoRateoOperai);
                else
                    return null;
            }
        }

        /// <summary>
        /// Together with DivisoreRateoOperai it feeds DivisoRateoOperai; either being null makes
        /// that quota null.
        /// </summary>
        public decimal? RateoMensileLordoOperai
        {
            get
            {
                return rateomensilelordooperai;
            }
            set
            {
                rateomensilelordooperai = value;
                this.OnPropertyChanged("RateoMensileLordoOperai");
            }
        }

        public decimal? RateoMensileLordoImpiegati
        {
            get
            {
                return rateomensilelordoimpiegati;
            }
            set
            {
                rateomensilelordoimpiegati = value;
                this.OnPropertyChanged("RateoMensileLordoImpiegati");
            }
        }

        /// <summary>
        /// Calcolo della divisione
        /// </summary>
        public decimal? DivisoRateoOperai
        {
            get
            {
                // The divisor is cast to int, which truncates toward zero before dividing: a
                // DivisoreRateoOperai of 26.9 divides as 26, so 130 / 26 = 5.00. A divisor below 1
                // becomes 0 and the division throws DivideByZeroException. Math.Round on a decimal
                // sends midpoints to the even digit, so 2.345 gives 2.34.
                if (RateoMensileLordoOperai != null && DivisoreRateoOperai != null)
                    return Math.Round((decimal)RateoMensileLordoOperai / (int)DivisoreRateoOperai, 2);
                else
                    return null;
            }
        }

        /// <summary>
        /// Calcolo della divisione
        /// </summary>
        public decimal? DivisoRateoImpiegati
        {
            get
            {
                // Same truncating int cast and two-decimal rounding as DivisoRateoOperai: 500 with
                // a divisor of 26 gives 19.2307…, rounded to 19.23.
                if (RateoMensileLordoImpiegati != null && DivisoreRateoImpiegati != null)
                    return Math.Round((decimal)RateoMensileLordoImpiegati / (int)DivisoreRateoImpiegati, 2);
                else
                    return null;
            }
        }

        /// <summary>
        /// Mirrors LordaImpiegati: null switches off DivisoOperai, RetribuzioneMediaOperai and the
        /// DivisoreQuotaOperai fallback.
        /// </summary>
        public decimal? LordaOperai
        {
            get
            {
                return lordaoperai;
            }
            set
            {
                lordaoperai = value;
                this.OnPropertyChanged("LordaOperai");
            }
        }

        public decimal? DivisoOperai
        {
            get
            {
                {
                    // Same as DivisoImpiegati but keyed on LordaOperai and DivisoreQuotaOperai;
                    // here the divisor stays a decimal, unlike the int cast used for the rateo
                    // quotas.
                    if (LordaOperai == null)
                        return null;
                    else
                        return Math.Round((decimal)LordaOperai / (decimal)DivisoreQuotaOperai, 2);
                }
            }
        }

        /// <summary>
        /// Lavorate, FesteGodute, FerieGodute, Permessi and AltreGiornate are the five counts
        /// summed by TotaleGiornate; each may be null.
        /// </summary>
        public int? Lavorate
        {
            get
            {
                return lavorate;
            }
            set
            {
                lavorate = value;
                this.OnPropertyChanged("Lavorate");
            }
        }

        public int? FesteGodute
        {
            get
            {
                return festegodute;
            }
            set
            {
                festegodute = value;
                this.OnPropertyChanged("FesteGodute");
            }
        }

        public int? FerieGodute
        {
            get
            {
                return feriegodute;
            }
            set
            {
                feriegodute = value;
                this.OnPropertyChanged("FerieGodute");
            }
        }

        public int? Permessi
        {
            get
            {
                return permessi;
            }
            set
            {
                permessi = value;
                this.OnPropertyChanged("Permessi");
            }
        }

        public int? AltreGiornate
        {
            get
            {
                return altregiornate;
            }
            set
            {
                altregiornate = value;
                this.OnPropertyChanged("AltreGiornate");
            }
        }

        public int TotaleGiornate
        {
            get
            {
                // Each of the five counts goes through FunzioniNumeriche.ToInt and the results are
                // added as int. A change to any count changes this total, SesteGiornate,
                // TotaleGenerale and every quota that divides by TotaleGenerale.
                return FunzioniNumeriche.ToInt(Lavorate) + FunzioniNumeriche.ToInt(FesteGodute) + FunzioniNumeriche.ToInt(FerieGodute) + FunzioniNumeriche.ToInt(Permessi) + FunzioniNumeriche.ToInt(AltreGiornate);
            }
        }

        public decimal SesteGiornate
        {
            get
            {
                // With the flag off the extra days are 0, so TotaleGenerale equals TotaleGiornate.
                if (swSesteGiornate == false) return 0;

                // Adds a fifth of the day total, rounded to two decimals: 26 days give 26 × 0.20 =
                // 5.20. The double literal is converted to the decimal 0.2 first, so the product
                // is computed in decimal.
                return Math.Round((decimal)TotaleGiornate * Convert.ToDecimal(0.20), 2);
            }
        }

        public decimal TotaleGenerale
        {
            get
            {
                // Integer day total plus the decimal extra, e.g. 26 + 5.20 = 31.20; this is what
                // DivisoreQuotaImpiegati and DivisoreQuotaOperai return when their own field is
                // null.
                return  TotaleGiornate + SesteGiornate;
            }
        }

        public decimal VenticinquesimoRateo
        {
            get
            {
                return venticinquesimorateo;
            }
            set
            {
                venticinquesimorateo = value;
                this.OnPropertyChanged("VenticinquesimoRateo");
            }
        }

        /// <summary>
        /// Slot 1 of six; slots 2 to 6 repeat the same properties under their own numbers.
        /// </summary>
        public int? Indennizate1
        {
            get
            {
                return indennizate1;
            }
            set
            {
                indennizate1 = value;
                this.OnPropertyChanged("Indennizate1");
            }
        }

        public int? NonIndennizate1
        {
            get
            {
                return nonindennizate1;
            }
            set
            {
                nonindennizate1 = value;
                this.OnPropertyChanged("NonIndennizate1");
            }
        }

        /// <summary>
        /// PeriodoDal and PeriodoAl of a slot are stored independently; nothing here checks their
        /// order or ties them to the slot's day counts.
        /// </summary>
        public DateTime? PeriodoDal1
        {
            get
            {
                return periododal1;
            }
            set
            {
                periododal1 = value;
                this.OnPropertyChanged("PeriodoDal1");
            }
        }

        public DateTime? PeriodoAl1
        {
            get
            {
                return periodoal1;
            }
            set
            {
                periodoal1 = value;
                this.OnPropertyChanged("PeriodoAl1");
            }
        }

        /// <summary>
        /// Each slot's Importo is summed into TotaleImporti.
        /// </summary>
        public decimal? Importo1
        {
            get
            {
                return importo1;
            }
            set
            {
                importo1 = value;
                this.OnPropertyChanged("Importo1");
            }
        }

        public int? Indennizate2
        {
            get
            {
                return indennizate2;
            }
            set
            {
                indennizate2 = value;
                this.OnPropertyChanged("Indennizate2");
            }
        }

        public int? NonIndennizate2
        {
            get
            {
                return nonindennizate2;
            }
            set
            {
                nonindennizate2 = value;
                this.OnPropertyChanged("NonIndennizate2");
            }
        }

        public DateTime? PeriodoDal2
        {
            get
            {
                return periododal2;
            }
            set
            {
                periododal2 = value;
                this.OnPropertyChanged("PeriodoDal2");
            }
        }

        public DateTime? PeriodoAl2
        {
            get
            {
                return periodoal2;
            }
            set
            {
                periodoal2 = value;
                this.OnPropertyChanged("PeriodoAl2");
            }
        }

        public decimal? Importo2
        {
            get
            {
                return importo2;
            }
            set
            {
                importo2 = value;
                this.OnPropertyChanged("Importo2");
            }
        }

        public decimal? Importo3
        {
            get
            {
                return importo3;
            }
            set
            {
                importo3 = value;
                this.OnPropertyChanged("Importo3");
            }
        }

            public int? Indennizate3
            {
                get
                {
                    return indennizate3;
                }
                set
                {
                    indennizate3 = value;
                    this.OnPropertyChanged("Indennizate3");
                }
            }

            public int? Indennizate4
            {
                get
                {
                    return indennizate4;
                }
                set
                {
                    indennizate4 = value;
                    this.OnPropertyChanged("Indennizate4");
                }
            }
            public int? NonIndennizate3
            {
                get
                {
                    return nonindennizate3;
                }
                set
                {
                    nonindennizate3 = value;
                    this.OnPropertyChanged("NonIndennizate3");
                }
            }

            public int? NonIndennizate4
            {
                get
                {
                    return nonindennizate4;
                }
                set
                {
                    nonindennizate4 = value;
                    this.OnPropertyChanged("NonIndennizate4");
                }
            }

        public DateTime? PeriodoDal3
            {
                get
                {
                    return periododal3;
                }
                set
                {
                    periododal3 = value;
                    this.OnPropertyChanged("PeriodoDal3");
                }
            }

            public DateTime? PeriodoDal4
            {
                get
                {
                    return periododal4;
                }
                set
                {
                    periododal4 = value;
                    this.OnPropertyChanged("PeriodoDal4");
                }
            }

            public DateTime? PeriodoAl3
            {
                get
                {
                    return periodoal3;
                }
                set
                {
                    periodoal3 = value;
                    this.OnPropertyChanged("PeriodoAl3");
                }
            }

            public DateTime? PeriodoAl4
            {
                get
                {
                    return periodoal4;
                }
                set
                {
                    periodoal4 = value;
                    this.OnPropertyChanged("PeriodoAl4");
                }
            }

            public decimal? Importo4
            {
                get
                {
                    return importo4;
                }
                set
                {
                    importo4 = value;
                    this.OnPropertyChanged("Importo4");
                }
            }


            public int? Indennizate5
            {
                get
                {
                    return indennizate5;
                }
                set
                {
                    indennizate5 = value;
                    this.OnPropertyChanged("Indennizate5");
                }
            }

            public int? NonIndennizate5
            {
                get
                {
                    return nonindennizate5;
                }
                set
                {
                    nonindennizate5 = value;
                    this.OnPropertyChanged("NonIndennizate5");
                }
            }

            public DateTime? PeriodoDal5
            {
                get
                {
                    return periododal5;
                }
                set
                {
                    periododal5 = value;
                    this.OnPropertyChanged("PeriodoDal5");
                }
            }

            public DateTime? PeriodoAl5
            {
                get
                {
                    return periodoal5;
                }
                set
                {
                    periodoal5 = value;
                    this.OnPropertyChanged("PeriodoAl5");
                }
            }

            public decimal? Importo5
            {
                get
                {
                    return importo5;
                }
                set
                {
                    importo5 = value;
                    this.OnPropertyChanged("Importo5");
                }
            }

            public int? Indennizate6
            {
                get
                {
                    return indennizate6;
                }
                set
                {
                    indennizate6 = value;
                    this.OnPropertyChanged("Indennizate6");
                }
            }

            public int? NonIndennizate6
            {
                get
                {
                    return nonindennizate6;
                }
                set
                {
                    nonindennizate6 = value;
                    this.OnPropertyChanged("NonIndennizate6");
                }
            }

            public DateTime? PeriodoDal6
            {
                get
                {
                    return periododal6;
                }
                set
                {
                    periododal6 = value;
                    this.OnPropertyChanged("PeriodoDal6");
                }
            }

            public DateTime? PeriodoAl6
            {
                get
                {
                    return periodoal6;
                }
                set
                {
                    periodoal6 = value;
                    this.OnPropertyChanged("PeriodoAl6");
                }
            }

            public decimal? Importo6
            {
                get
                {
                    return importo6;
                }
                set
                {
                    importo6 = value;
                    this.OnPropertyChanged("Importo6");
                }
            }

        public int? TotaleNonIndennizate
        {
            get
            {
                // Sums NonIndennizate1 to NonIndennizate6, each passed through
                // FunzioniNumeriche.ToInt, over all six slots whether or not a slot is in use.
                return FunzioniNumeriche.ToInt(NonIndennizate1) + FunzioniNumeriche.ToInt(NonIndennizate2) + FunzioniNumeriche.ToInt(NonIndennizate3) + FunzioniNumeriche.ToInt(NonIndennizate4) + FunzioniNumeriche.ToInt(NonIndennizate5) + FunzioniNumeriche.ToInt(NonIndennizate6);
            }
        }

        public int? TotaleIndennizate
        {
            get
            {
                // Same six-slot sum for Indennizate1 to Indennizate6.
                return FunzioniNumeriche.ToInt(Indennizate1) + FunzioniNumeriche.ToInt(Indennizate2) + FunzioniNumeriche.ToInt(Indennizate3) + FunzioniNumeriche.ToInt(Indennizate4) + FunzioniNumeriche.ToInt(Indennizate5) + FunzioniNumeriche.ToInt(Indennizate6);
            }
        }

        public decimal TotaleImporti
        {
            get
            {
                // Adds Importo1 to Importo6 through FunzioniNumeriche.ToDecimal without rounding;
                // the Perc values play no part.
                return FunzioniNumeriche.ToDecimal(Importo1) + FunzioniNumeriche.ToDecimal(Importo2) + FunzioniNumeriche.ToDecimal(Importo3) + FunzioniNumeriche.ToDecimal(Importo4) + FunzioniNumeriche.ToDecimal(Importo5) + FunzioniNumeriche.ToDecimal(Importo6);
            }
        }

        public decimal? DivisoreQuotaImpiegati
        {
            // Returns the stored divisor when one is set; otherwise TotaleGenerale, but only while
            // LordaImpiegati has a value.
            get
            {
                // Example: stored null with LordaImpiegati 2000 returns TotaleGenerale, say 31.20;
                // a stored 26 returns 26 whatever the day counts; stored null with LordaImpiegati
                // null returns null.
                if (divisorequotaimpiegati == null && LordaImpiegati != null)
                    return TotaleGenerale;
                else
                    return divisorequotaimpiegati;
            }
            // Setting null restores the fallback; the notification names only this property, not
            // DivisoImpiegati or the average that depend on it.
            set
            {
                divisorequotaimpiegati = value;
                this.OnPropertyChanged("DivisoreQuotaImpiegati");
            }
        }

        public decimal? DivisoreRateoOperai
        {
            // No fallback: a null value makes DivisoRateoOperai null, and DivisoRateoOperai
            // truncates this value to int before dividing.
            get
            {
                return divisorerateooperai;
            }
            set
            {
                divisorerateooperai = value;
                this.OnPropertyChanged("DivisoreRateoOperai");
            }
        }

        public decimal? DivisoreRateoImpiegati
        {
            // Same as DivisoreRateoOperai for the Impiegati accrual: null yields a null
            // DivisoRateoImpiegati, and the value is truncated to int when used.
            get
            {
                return divisorerateoimpiegati;
            }
            set
            {
                divisorerateoimpiegati = value;
                this.OnPropertyChanged("DivisoreRateoImpiegati");
            }
        }

        public decimal? DivisoreQuotaOperai
        {
            // Same fallback rule as DivisoreQuotaImpiegati, keyed on LordaOperai.
            get
            {
                if (divisorequotaoperai == null && LordaOperai != null)
                    return TotaleGenerale;
                else
                    return divisorequotaoperai;
            }
            set
            {
                divisorequotaoperai = value;
                this.OnPropertyChanged("DivisoreQuotaOperai");
            }
        }
        /// <summary>
        /// Held as text; nothing in this class parses it or uses it in a calculation.
        /// </summary>
        public string Perc1
        {
            get
            {
                return perc1;
            }
            set
            {
                perc1 = value;
                this.OnPropertyChanged("Perc1");
            }
        }

        public string Perc2
        {
            get
            {
                return perc2;
            }
            set
            {
                perc2 = value;
                this.OnPropertyChanged("Perc2");
            }
        }

        public string Perc3
        {
            get
            {
                return perc3;
            }
            set
            {
                perc3 = value;
                this.OnPropertyChanged("Perc3");
            }
        }

        public string Perc4
        {
            get
            {
                return perc4;
            }
            set
            {
                perc4 = value;
                this.OnPropertyChanged("Perc4");
            }
        }

        public string Perc5
        {
            get
            {
                return perc5;
            }
            set
            {
                perc5 = value;
                this.OnPropertyChanged("Perc5");
            }
        }

        public string Perc6
        {
            get
            {
                return perc6;
            }
            set
            {
                perc6 = value;
                this.OnPropertyChanged("Perc6");
            }
        }

        /// <summary>
        /// Turning this on makes SesteGiornate a fifth of TotaleGiornate, which raises
        /// TotaleGenerale and with it any fallback quota divisor, so DivisoImpiegati and
        /// DivisoOperai shrink; only "swSesteGiornate" itself is notified.
        /// </summary>
        public bool swSesteGiornate
        {
            get
            {
                return swsestegiornate;
            }
            set
            {
                swsestegiornate = value;
                this.OnPropertyChanged("swSesteGiornate");
            }
        }

    }
