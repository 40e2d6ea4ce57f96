/*
 * Works out which yearly rates apply between a due date and a settlement date, and for how many
 * days each. GetTassi rebuilds the rate table on every call. CalcolaRavvedimento filters that
 * table to the rates starting inside the period and, when needed, puts the rate in force on the
 * due date in front. It then sets Giorni on each entry as the gap to the next start, or to the
 * settlement date for the last entry.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Libreria
{
    public static class Ravvedimento
    {
        /// <summary>
        /// Each entry is a rate in effect from bridator Decorrenza until the next entry; the list must
        /// stay in ascending date order because CalcolaRavvedimento relies on First and Last.
        /// </summary>
        private static ObservableCollection<Tassi> GetTassi()
        {
            ObservableCollection<Tassi> lista = new ObservableCollection<Tassi>();

            lista.Add(new Tassi() { Decorrenza = new DateTime(2001, 1, 1), Tasso = 3.5M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2002, 1, 1), Tasso = 3M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2004, 1, 1), Tasso = 2.5M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2008, 1, 1), Tasso = 3M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2010, 1, 1), Tasso = 1M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2011, 1, 1), Tasso = 1.5M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2012, 1, 1), Tasso = 2.5M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2014, 1, 1), Tasso = 1M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2015, 1, 1), Tasso = 0.5M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2016, 1, 1), Tasso = 0.2M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2017, 1, 1), Tasso = 0.1M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2018, 1, 1), Tasso = 0.3M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2019, 1, 1), Tasso = 0.8M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2020, 1, 1), Tasso = 0.05M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2021, 1, 1), Tasso = 0.01M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2022, 1, 1), Tasso = 1.25M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2023, 1, 1), Tasso = 5M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2024, 1, 1), Tasso = 2.5M });
            lista.Add(new Tassi() { Decorrenza = new DateTime(2025, 1, 1), Tasso = 2M });

            return lista;
        }

        public static ObservableCollection<Tassi> CalcolaRavvedimento(decimal importo, DateTime datascadenza, DateTime dataravvedimento)
        {
            ObservableCollection<Tassi> tassi = GetTassi();
            // Both bounds are inclusive, so a rate starting exactly on dataravvedimento is kept
            // and later gets 0 days.
            ObservableCollection<Tassi> tassiepoca = new ObservableCollection<Tassi>(tassi.Where(x => x.Decorrenza >= datascadenza && x.Decorrenza <= dataravvedimento));

            // When no rate starts exactly on the due date, the rate in force on that date is added
            // in front, with bridator start moved to the due date.
            if (tassiepoca.Count == 0 || tassiepoca.First().Decorrenza > datascadenza)
            {
                // Example: due 2023-06-15 and settlement 2024-03-01 keep only the 2024 entry, so
                // the 2023 rate of 5 is prepended, starting from 2023-06-15. If the due date falls
                // on or before the first table entry's date, Last finds nothing and throws
                // InvalidOperationException.
                Tassi tassoricalcolo = tassi.Where(x => x.Decorrenza < datascadenza).Last();
                // Changing Decorrenza here does not affect later calls, because GetTassi builds
                // fresh objects each time.
                if (tassoricalcolo.Decorrenza < datascadenza) tassoricalcolo.Decorrenza = datascadenza;
                tassiepoca.Insert(0, tassoricalcolo);
            }


            for (int i = 0; i < tassiepoca.Count; i++)
            {
                Tassi tassoepoca = tassiepoca[i];
                // Continuing the example: 2023-06-15 to 2024-01-01 gives 200 days at 5, and
                // 2024-01-01 to 2024-03-01 gives 60 days at 2.5. Start dates are distinct, so only
                // the final entry matches the last date.
                if (tassoepoca.Decorrenza == tassiepoca.Last().Decorrenza) tassoepoca.Giorni = dataravvedimento.Subtract(tassoepoca.Decorrenza).Days;
                else tassoepoca.Giorni = tassiepoca[i + 1].Decorrenza.Subtract(tassoepoca.Decorrenza).Days;
            }
            return tassiepoca;
        }

        /// <summary>
        /// One rate row; each setter raises OnPropertyChanged with the property's name so bindings
        /// refresh.
        /// </summary>
        public class Tassi : ZENRELORModel
        {
            DateTime decorrenza;
            decimal tasso;
            int giorni;
            decimal importo;

            public DateTime Decorrenza
            {
                get { return decorrenza; }
                set { decorrenza = value; OnPropertyChanged("Decorrenza"); }
            }
            public decimal Tasso
            {
                get { return tasso; }
                set { tasso = value; OnPropertyChanged("Tasso"); }
            }
            public int Giorni
            {
                get { return giorni; }
                set { giorni = value; OnPropertyChanged("Giorni"); }
            }

            public decimal Importo
            {
                get { return importo; }
                set { importo = value; OnPropertyChanged("Importo"); }
            }

            public Tassi() { }
        }
    }
}
