/*
 * Holds the edilizia figures of one payslip event. The hour groups OreOrdinarie, OreFerie,
 * OreMalattia and OreCig each come in numbered slots 1 to 3. The class also holds day counts,
 * daily and riduzione amounts, coefficient day, amount and integrazione series, and a date range.
 * Every setter stores its field and then calls OnPropertyChanged with its own property name. The
 * four totals named after the hour groups add their three slots on every read, skipping nulls, so
 * they never return null. Their values change through the slot setters, which notify only under
 * the slot names.
 */
using System;
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Cedolinieventiedilizia : ZENRELORModel 
    {
        /// <summary>
        /// Id, IdCedoliniEventi and IdCedolini are the only non-nullable values here, so they start
        /// at 0. Unlike Cedolinieventicalcoli, this class has no IDataErrorInfo check on them.
        /// </summary>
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
        /// <summary>
        /// IdCedoliniEventi and IdCedolini link this record to an event and a payslip. Nothing here
        /// verifies that the two keys agree with each other.
        /// </summary>
        private int idcedolinieventi;
        public int IdCedoliniEventi
        {
            get { return idcedolinieventi; }
            set
            {
                idcedolinieventi = value;
                OnPropertyChanged("IdCedoliniEventi");
            }
        }
        private int idcedolini;
        public int IdCedolini
        {
            get { return idcedolini; }
            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini");
            }
        }
        /// <summary>
        /// Slot 1 of three for OreOrdinarie. The total reads the backing fields directly, so a
        /// value set here counts on the next read of OreOrdinarie.
        /// </summary>
        private int? oreordinarie1;
        public int? OreOrdinarie1
        {
            get { return oreordinarie1; }
            set
            {
                oreordinarie1 = value;
                OnPropertyChanged("OreOrdinarie1");
            }
        }
        private int? oreordinarie2;
        public int? OreOrdinarie2
        {
            get { return oreordinarie2; }
            set
            {
                oreordinarie2 = value;
                OnPropertyChanged("OreOrdinarie2");
            }
        }
        private int? oreordinarie3;
        public int? OreOrdinarie3
        {
            get { return oreordinarie3; }
            set
            {
                oreordinarie3 = value;
                OnPropertyChanged("OreOrdinarie3");
            }
        }
        /// <summary>
        /// Same three-slot pattern as the OreOrdinarie hours, and the OreFerie total adds these
        /// three fields.
        /// </summary>
        private int? oreferie1;
        public int? OreFerie1
        {
            get { return oreferie1; }
            set
            {
                oreferie1 = value;
                OnPropertyChanged("OreFerie1");
            }
        }
        private int? oreferie2;
        public int? OreFerie2
        {
            get { return oreferie2; }
            set
            {
                oreferie2 = value;
                OnPropertyChanged("OreFerie2");
            }
        }
        private int? oreferie3;
        public int? OreFerie3
        {
            get { return oreferie3; }
            set
            {
                oreferie3 = value;
                OnPropertyChanged("OreFerie3");
            }
        }
        /// <summary>
        /// Same three-slot pattern, and the OreMalattia total adds these three fields.
        /// </summary>
        private int? oremalattia1;
        public int? OreMalattia1
        {
            get { return oremalattia1; }
            set
            {
                oremalattia1 = value;
                OnPropertyChanged("OreMalattia1");
            }
        }
        private int? oremalattia2;
        public int? OreMalattia2
        {
            get { return oremalattia2; }
            set
            {
                oremalattia2 = value;
                OnPropertyChanged("OreMalattia2");
            }
        }
        private int? oremalattia3;
        public int? OreMalattia3
        {
            get { return oremalattia3; }
            set
            {
                oremalattia3 = value;
                OnPropertyChanged("OreMalattia3");
            }
        }
        /// <summary>
        /// Same three-slot pattern, and the OreCig total adds these three fields.
        /// </summary>
        private int? orecig1;
        public int? OreCig1
        {
            get { return orecig1; }
            set
            {
                orecig1 = value;
                OnPropertyChanged("OreCig1");
            }
        }
        private int? orecig2;
        public int? OreCig2
        {
            get { return orecig2; }
            set
            {
                orecig2 = value;
                OnPropertyChanged("OreCig2");
            }
        }
        private int? orecig3;
        public int? OreCig3
        {
            get { return orecig3; }
            set
            {
                orecig3 = value;
                OnPropertyChanged("OreCig3");
            }
        }
        /// <summary>
        /// A single value, not split into slots, and no total is derived from it in this class.
        /// </summary>
        private int? giorninonindennizzati;
        public int? GiorniNonIndennizzati
        {
            get { return giorninonindennizzati; }
            set
            {
                giorninonindennizzati = value;
                OnPropertyChanged("GiorniNonIndennizzati");
            }
        }
        /// <summary>
        /// Stored apart from GiorniIndennizzati1 to 3 and GiorniNonIndennizzati. Nothing here
        /// checks that those counts add up to Giorni.
        /// </summary>
        private int? giorni;
        public int? Giorni
        {
            get { return giorni; }
            set
            {
                giorni = value;
                OnPropertyChanged("Giorni");
            }
        }
        /// <summary>
        /// Three-slot day counts like the hour groups, but this class derives no total from them.
        /// </summary>
        private int? giorniindennizzati1;
        public int? GiorniIndennizzati1
        {
            get { return giorniindennizzati1; }
            set
            {
                giorniindennizzati1 = value;
                OnPropertyChanged("GiorniIndennizzati1");
            }
        }
        private int? giorniindennizzati2;
        public int? GiorniIndennizzati2
        {
            get { return giorniindennizzati2; }
            set
            {
                giorniindennizzati2 = value;
                OnPropertyChanged("GiorniIndennizzati2");
            }
        }
        private int? giorniindennizzati3;
        public int? GiorniIndennizzati3
        {
            get { return giorniindennizzati3; }
            set
            {
                giorniindennizzati3 = value;
                OnPropertyChanged("GiorniIndennizzati3");
            }
        }
        /// <summary>
        /// Numbered to match GiorniIndennizzati1, but the pairing is by name only. Nothing here
        /// multiplies days by a daily amount.
        /// </summary>
        private decimal? importogiornaliero1;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ImportoGiornaliero1
        {
            get { return importogiornaliero1; }
            set
            {
                importogiornaliero1 = value;
                OnPropertyChanged("ImportoGiornaliero1");
            }
        }
        private decimal? importogiornaliero2;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ImportoGiornaliero2
        {
            get { return importogiornaliero2; }
            set
            {
                importogiornaliero2 = value;
                OnPropertyChanged("ImportoGiornaliero2");
            }
        }
        private decimal? importogiornaliero3;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ImportoGiornaliero3
        {
            get { return importogiornaliero3; }
            set
            {
                importogiornaliero3 = value;
                OnPropertyChanged("ImportoGiornaliero3");
            }
        }
        /// <summary>
        /// A single amount carrying the same digit attributes as the daily amounts. It is not
        /// applied to any other field in this class.
        /// </summary>
        private decimal? importoriduzione;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ImportoRiduzione
        {
            get { return importoriduzione; }
            set
            {
                importoriduzione = value;
                OnPropertyChanged("ImportoRiduzione");
            }
        }
        /// <summary>
        /// The coefficient day counts run from 0 to 5, six slots in all. ImportoCoefficiente starts
        /// at 1, so slot 0 has no amount in this class.
        /// </summary>
        private int? giornicoefficiente0;
        public int? GiorniCoefficiente0
        {
            get { return giornicoefficiente0; }
            set
            {
                giornicoefficiente0 = value;
                OnPropertyChanged("GiorniCoefficiente0");
            }
        }
        private int? giornicoefficiente1;
        public int? GiorniCoefficiente1
        {
            get { return giornicoefficiente1; }
            set
            {
                giornicoefficiente1 = value;
                OnPropertyChanged("GiorniCoefficiente1");
            }
        }
        private int? giornicoefficiente2;
        public int? GiorniCoefficiente2
        {
            get { return giornicoefficiente2; }
            set
            {
                giornicoefficiente2 = value;
                OnPropertyChanged("GiorniCoefficiente2");
            }
        }
        private int? giornicoefficiente3;
        public int? GiorniCoefficiente3
        {
            get { return giornicoefficiente3; }
            set
            {
                giornicoefficiente3 = value;
                OnPropertyChanged("GiorniCoefficiente3");
            }
        }
        private int? giornicoefficiente4;
        public int? GiorniCoefficiente4
        {
            get { return giornicoefficiente4; }
            set
            {
                giornicoefficiente4 = value;
                OnPropertyChanged("GiorniCoefficiente4");
            }
        }
        private int? giornicoefficiente5;
        public int? GiorniCoefficiente5
        {
            get { return giornicoefficiente5; }
            set
            {
                giornicoefficiente5 = value;
                OnPropertyChanged("GiorniCoefficiente5");
            }
        }
        /// <summary>
        /// Five amount slots, 1 to 5, matched by index with GiorniCoefficiente1 to 5. No product of
        /// days and amount is computed here.
        /// </summary>
        private decimal? importocoefficiente1;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ImportoCoefficiente1
        {
            get { return importocoefficiente1; }
            set
            {
                importocoefficiente1 = value;
                OnPropertyChanged("ImportoCoefficiente1");
            }
        }
        private decimal? importocoefficiente2;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ImportoCoefficiente2
        {
            get { return importocoefficiente2; }
            set
            {
                importocoefficiente2 = value;
                OnPropertyChanged("ImportoCoefficiente2");
            }
        }
        private decimal? importocoefficiente3;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ImportoCoefficiente3
        {
            get { return importocoefficiente3; }
            set
            {
                importocoefficiente3 = value;
                OnPropertyChanged("ImportoCoefficiente3");
            }
        }
        private decimal? importocoefficiente4;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ImportoCoefficiente4
        {
            get { return importocoefficiente4; }
            set
            {
                importocoefficiente4 = value;
                OnPropertyChanged("ImportoCoefficiente4");
            }
        }
        private decimal? importocoefficiente5;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? ImportoCoefficiente5
        {
            get { return importocoefficiente5; }
            set
            {
                importocoefficiente5 = value;
                OnPropertyChanged("ImportoCoefficiente5");
            }
        }
        /// <summary>
        /// Six slots, 0 to 5, matched by index with GiorniCoefficiente0 to 5, so unlike the amount
        /// series this one includes slot 0.
        /// </summary>
        private decimal? integrazionecoefficiente0;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? IntegrazioneCoefficiente0
        {
            get { return integrazionecoefficiente0; }
            set
            {
                integrazionecoefficiente0 = value;
                OnPropertyChanged("IntegrazioneCoefficiente0");
            }
        }
        private decimal? integrazionecoefficiente1;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? IntegrazioneCoefficiente1
        {
            get { return integrazionecoefficiente1; }
            set
            {
                integrazionecoefficiente1 = value;
                OnPropertyChanged("IntegrazioneCoefficiente1");
            }
        }
        private decimal? integrazionecoefficiente2;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? IntegrazioneCoefficiente2
        {
            get { return integrazionecoefficiente2; }
            set
            {
                integrazionecoefficiente2 = value;
                OnPropertyChanged("IntegrazioneCoefficiente2");
            }
        }
        private decimal? integrazionecoefficiente3;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? IntegrazioneCoefficiente3
        {
            get { return integrazionecoefficiente3; }
            set
            {
                integrazionecoefficiente3 = value;
                OnPropertyChanged("IntegrazioneCoefficiente3");
            }
        }
        private decimal? integrazionecoefficiente4;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? IntegrazioneCoefficiente4
        {
            get { return integrazionecoefficiente4; }
            set
            {
                integrazionecoefficiente4 = value;
                OnPropertyChanged("IntegrazioneCoefficiente4");
            }
        }
        private decimal? integrazionecoefficiente5;
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? IntegrazioneCoefficiente5
        {
            get { return integrazionecoefficiente5; }
            set
            {
                integrazionecoefficiente5 = value;
                OnPropertyChanged("IntegrazioneCoefficiente5");
            }
        }
        /// <summary>
        /// DataInizio and DataFine are nullable and unchecked, so a DataFine earlier than
        /// DataInizio is stored as given.
        /// </summary>
        private DateTime? datainizio;
        public DateTime? DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }
        private DateTime? datafine;
        public DateTime? DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }
        /// <summary>
        /// Starts at 0 and adds each slot that is not null, so missing slots count as zero.
        /// Example: slots 8, null and 4 give 12. Three nulls give 0, the same result as three
        /// zeros.
        /// </summary>
        public int OreOrdinarie
        {
            get
            {
                // Typed int rather than int?, so the total is never null, even when no slot has
                // been set.
                int result = 0;
                if (oreordinarie1 != null) result += oreordinarie1.Value;
                if (oreordinarie2 != null) result += oreordinarie2.Value;
                if (oreordinarie3 != null) result += oreordinarie3.Value;
                return result;
            }
        }
        /// <summary>
        /// Same rule as OreOrdinarie over the OreFerie slots. Example: null, 6 and null give 6.
        /// </summary>
        public int OreFerie
        {
            get
            {
                int result = 0;
                if (oreferie1 != null) result += oreferie1.Value;
                if (oreferie2 != null) result += oreferie2.Value;
                if (oreferie3 != null) result += oreferie3.Value;
                return result;
            }
        }
        /// <summary>
        /// Same rule over the OreMalattia slots. Example: 4, 4 and 0 give 8.
        /// </summary>
        public int OreMalattia
        {
            get
            {
                int result = 0;
                if (oremalattia1 != null) result += oremalattia1.Value;
                if (oremalattia2 != null) result += oremalattia2.Value;
                if (oremalattia3 != null) result += oremalattia3.Value;
                return result;
            }
        }
        /// <summary>
        /// Same rule over the OreCig slots. Example: three nulls give 0.
        /// </summary>
        public int OreCig
        {
            get
            {
                int result = 0;
                if (orecig1 != null) result += orecig1.Value;
                if (orecig2 != null) result += orecig2.Value;
                if (orecig3 != null) result += orecig3.Value;
                return result;
            }
        }
        /// <summary>
        /// Sets nothing, so every nullable field starts null and each hour total reads 0 until a
        /// slot is set.
        /// </summary>
        public Cedolinieventiedilizia()
        {
        }
    }
}
