/*
 * Carries an Anno value with three numbered bands, each an hourly value plus a company, Cuaf and
 * employee share, a further share group suffixed 24, and four optional TD amounts. Each
 * backing-field property stores the value and then raises OnPropertyChanged through the inherited
 * ZENRELORModel, so bound views refresh. The four TD auto-properties skip that notification. No
 * arithmetic happens here; the class only holds figures for other code to read.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Contributidomestici : ZENRELORModel
    {
        /// <summary>
        /// Backing fields for the notifying properties below, grouped by suffix: 1, 2 and 3 each
        /// pair a ValoreOrario with company, Cuaf and employee shares.
        /// </summary>
        private int anno;
        private decimal valoreorario1;
        private decimal valoreorario2;
        private decimal valoreorario3;
        private decimal quotaazienda1;
        private decimal quotaazienda2;
        private decimal quotaazienda3;
        private decimal quotacuaf1;
        private decimal quotacuaf2;
        private decimal quotacuaf3;
        private decimal quotadipendente1;
        private decimal quotadipendente2;
        private decimal quotadipendente3;
        /// <summary>
        /// The 24 group has company, Cuaf and employee shares but no ValoreOrario of its own, so
        /// code reading it cannot pair it with an hourly value the way bands 1 to 3 pair.
        /// </summary>
        private decimal quotaazienda24;
        private decimal quotacuaf24;
        private decimal quotadipendente24;

        public int Anno
        {
            get
            {
                return anno;
            }

            set
            {
                // Stored with no range check; an Anno never assigned stays 0, the int default.
                anno = value;
                // Raised on every assignment, even when the new value equals the old one, so
                // listeners may refresh without a real change.
                OnPropertyChanged(nameof(Anno));
            }
        }

        /// <summary>
        /// The digit attributes are metadata only: this setter stores the value unchanged and
        /// neither rounds nor rejects it, so any limit applies only where the attributes are read.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal ValoreOrario1
        {
            get
            {
                return valoreorario1;
            }

            set
            {
                valoreorario1 = value;
                OnPropertyChanged(nameof(ValoreOrario1));
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal ValoreOrario2
        {
            get
            {
                return valoreorario2;
            }

            set
            {
                valoreorario2 = value;
                OnPropertyChanged(nameof(ValoreOrario2));
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal ValoreOrario3
        {
            get
            {
                return valoreorario3;
            }

            set
            {
                valoreorario3 = value;
                OnPropertyChanged(nameof(ValoreOrario3));
            }
        }

        /// <summary>
        /// Company share of band 1; like every non-nullable decimal here it defaults to 0, so an
        /// unfilled share cannot be told apart from a real zero.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal QuotaAzienda1
        {
            get
            {
                return quotaazienda1;
            }

            set
            {
                quotaazienda1 = value;
                OnPropertyChanged(nameof(QuotaAzienda1));
            }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal QuotaAzienda2
        {
            get
            {
                return quotaazienda2;
            }

            set
            {
                quotaazienda2 = value;
                OnPropertyChanged(nameof(QuotaAzienda2));
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal QuotaAzienda3
        {
            get
            {
                return quotaazienda3;
            }

            set
            {
                quotaazienda3 = value;
                OnPropertyChanged(nameof(QuotaAzienda3));
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal QuotaCuaf1
        {
            get
            {
                return quotacuaf1;
            }

            set
            {
                quotacuaf1 = value;
                OnPropertyChanged(nameof(QuotaCuaf1));
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal QuotaCuaf2
        {
            get
            {
                return quotacuaf2;
            }

            set
            {
                quotacuaf2 = value;
                OnPropertyChanged(nameof(QuotaCuaf2));
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal QuotaCuaf3
        {
            get
            {
                return quotacuaf3;
            }

            set
            {
                quotacuaf3 = value;
                OnPropertyChanged(nameof(QuotaCuaf3));
            }
        }

        /// <summary>
        /// The employee shares repeat the company pattern, one notifying property per band.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal QuotaDipendente1
        {
            get
            {
                return quotadipendente1;
            }

            set
            {
                quotadipendente1 = value;
                OnPropertyChanged(nameof(QuotaDipendente1));
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal QuotaDipendente2
        {
            get
            {
                return quotadipendente2;
            }

            set
            {
                quotadipendente2 = value;
                OnPropertyChanged(nameof(QuotaDipendente2));
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal QuotaDipendente3
        {
            get
            {
                return quotadipendente3;
            }

            set
            {
                quotadipendente3 = value;
                OnPropertyChanged(nameof(QuotaDipendente3));
            }
        }

        /// <summary>
        /// Band 24 shares carry the same attributes and the same store-then-notify setter as bands
        /// 1 to 3.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal QuotaAzienda24
        {
            get
            {
                return quotaazienda24;
            }

            set
            {
                quotaazienda24 = value;
                OnPropertyChanged(nameof(QuotaAzienda24));
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal QuotaCuaf24
        {
            get
            {
                return quotacuaf24;
            }

            set
            {
                quotacuaf24 = value;
                OnPropertyChanged(nameof(QuotaCuaf24));
            }
        }
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal QuotaDipendente24
        {
            get
            {
                return quotadipendente24;
            }

            set
            {
                quotadipendente24 = value;
                OnPropertyChanged(nameof(QuotaDipendente24));
            }
        }

        /// <summary>
        /// Unlike the properties above, these four are auto-properties: assigning them raises no
        /// OnPropertyChanged, so bindings are not told of changes. They are nullable, so null marks
        /// a value never set, distinct from 0.
        /// </summary>
        public decimal? QuotaTD1 {get;set;}
        public decimal? QuotaTD2 {get;set;}
        public decimal? QuotaTD3 {get;set;}
        public decimal? QuotaTD4 {get;set;}
    }
}
