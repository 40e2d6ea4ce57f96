/*
 * Flat per-day record identified by CodiceFiscaleAzienda, Badge and the Anno, Mese and Giorno
 * triple. It holds Ordinarie and Straordinarie amounts plus ten numbered Codice and Ore slots.
 * Every setter stores the value and then calls the inherited OnPropertyChanged with its nameof
 * name. No property is computed from another, so totals and pairings are whatever the filler
 * writes.
 */
using Libreria;

namespace Presenze.Model
{
    public class PresenzeCosti : ZENRELORModel
    {
        private string codicefiscaleazienda;

        public string CodiceFiscaleAzienda
        {
            get { return codicefiscaleazienda; }
            set { codicefiscaleazienda = value; OnPropertyChanged(nameof(CodiceFiscaleAzienda)); }
        }

        /// <summary>
        /// Badge is a non-nullable int, so an unset badge reads 0 rather than null.
        /// </summary>
        private int badge;

        public int Badge
        {
            get { return badge; }
            set { badge = value; OnPropertyChanged(nameof(Badge)); }
        }

        /// <summary>
        /// Year, month and day are three independent ints with no range check. Mese 2 with Giorno
        /// 30 is stored as is, and passing those values to new DateTime(Anno, Mese, Giorno) would
        /// throw ArgumentOutOfRangeException.
        /// </summary>
        private int anno;

        public int Anno
        {
            get { return anno; }
            set { anno = value; OnPropertyChanged(nameof(Anno)); }
        }

        private int mese;

        public int Mese
        {
            get { return mese; }
            set { mese = value; OnPropertyChanged(nameof(Mese)); }
        }

        private int giorno;

        public int Giorno
        {
            get { return giorno; }
            set { giorno = value; OnPropertyChanged(nameof(Giorno)); }
        }

        /// <summary>
        /// Ordinarie and Straordinarie are separate non-nullable decimals, and neither is
        /// recalculated from the Ore slots.
        /// </summary>
        private decimal ordinarie;

        public decimal Ordinarie
        {
            get { return ordinarie; }
            set { ordinarie = value; OnPropertyChanged(nameof(Ordinarie)); }
        }

        private decimal straordinarie;

        public decimal Straordinarie
        {
            get { return straordinarie; }
            set { straordinarie = value; OnPropertyChanged(nameof(Straordinarie)); }
        }

        /// <summary>
        /// Codice1 and Ore1 form the first of ten slots. The class keeps no link between a code and
        /// its hours, so a slot with a null code can still hold a non-zero Ore value.
        /// </summary>
        private string codice1;

        public string Codice1
        {
            get { return codice1; }
            set { codice1 = value; OnPropertyChanged(nameof(Codice1)); }
        }

        /// <summary>
        /// Ore fields are non-nullable decimals, so an unused slot reads 0 while its Codice reads
        /// null.
        /// </summary>
        private decimal ore1;

        public decimal Ore1
        {
            get { return ore1; }
            set { ore1 = value; OnPropertyChanged(nameof(Ore1)); }
        }

        private string codice2;

        public string Codice2
        {
            get { return codice2; }
            set { codice2 = value; OnPropertyChanged(nameof(Codice2)); }
        }

        private decimal ore2;

        public decimal Ore2
        {
            get { return ore2; }
            set { ore2 = value; OnPropertyChanged(nameof(Ore2)); }
        }

        private string codice3;

        public string Codice3
        {
            get { return codice3; }
            set { codice3 = value; OnPropertyChanged(nameof(Codice3)); }
        }

        private decimal ore3;

        public decimal Ore3
        {
            get { return ore3; }
            set { ore3 = value; OnPropertyChanged(nameof(Ore3)); }
        }

        private string codice4;

        public string Codice4
        {
            get { return codice4; }
            set { codice4 = value; OnPropertyChanged(nameof(Codice4)); }
        }

        private decimal ore4;

        public decimal Ore4
        {
            get { return ore4; }
            set { ore4 = value; OnPropertyChanged(nameof(Ore4)); }
        }

        /// <summary>
        /// Slots have fixed names rather than an index, so code that walks them must name each pair
        /// explicitly. For example, slot 5 is Codice5 with Ore5.
        /// </summary>
        private string codice5;

        public string Codice5
        {
            get { return codice5; }
            set { codice5 = value; OnPropertyChanged(nameof(Codice5)); }
        }

        private decimal ore5;

        public decimal Ore5
        {
            get { return ore5; }
            set { ore5 = value; OnPropertyChanged(nameof(Ore5)); }
        }

        private string codice6;

        public string Codice6
        {
            get { return codice6; }
            set { codice6 = value; OnPropertyChanged(nameof(Codice6)); }
        }

        private decimal ore6;

        public decimal Ore6
        {
            get { return ore6; }
            set { ore6 = value; OnPropertyChanged(nameof(Ore6)); }
        }

        private string codice7;

        public string Codice7
        {
            get { return codice7; }
            set { codice7 = value; OnPropertyChanged(nameof(Codice7)); }
        }

        private decimal ore7;

        public decimal Ore7
        {
            get { return ore7; }
            set { ore7 = value; OnPropertyChanged(nameof(Ore7)); }
        }

        private string codice8;

        public string Codice8
        {
            get { return codice8; }
            set { codice8 = value; OnPropertyChanged(nameof(Codice8)); }
        }

        private decimal ore8;

        public decimal Ore8
        {
            get { return ore8; }
            set { ore8 = value; OnPropertyChanged(nameof(Ore8)); }
        }

        private string codice9;

        public string Codice9
        {
            get { return codice9; }
            set { codice9 = value; OnPropertyChanged(nameof(Codice9)); }
        }

        private decimal ore9;

        public decimal Ore9
        {
            get { return ore9; }
            set { ore9 = value; OnPropertyChanged(nameof(Ore9)); }
        }

        /// <summary>
        /// Codice10 with Ore10 is the last slot, so a record holds at most ten code entries beside
        /// Ordinarie and Straordinarie.
        /// </summary>
        private string codice10;

        public string Codice10
        {
            get { return codice10; }
            set { codice10 = value; OnPropertyChanged(nameof(Codice10)); }
        }

        private decimal ore10;

        public decimal Ore10
        {
            get { return ore10; }
            set { ore10 = value; OnPropertyChanged(nameof(Ore10)); }
        }
    }
}
