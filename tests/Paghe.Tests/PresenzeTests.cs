/*
 * Tests of the attendance view model and provider, both made uninitialized, with the few fields
 * each test needs set by hand. Modello supplies the code list and a current employee whose one
 * schedule variant (five days, 40 hours) the day calculations draw on. Giorno builds a day of
 * March 2025 with its code slots. Private methods are reached through Invoca. Checks on messages
 * read MessageBox.Shown, a list shared by every test, under a lock.
 */
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using Presenze.DataAccess;
using Presenze.MatricePresenze;
using Presenze.Model;
using Presenze.VVModel;

namespace Paghe.Tests
{
    /// <summary>
    /// Attendance (030): the month's totals, the save check, the print matrix, the monthly totals
    /// record of the layout conversion, the employee filter, the statistics date checks and the
    /// choice of the schedule variant. The view model and the provider read the database in their
    /// constructors, so they are made without it.
    /// </summary>
    public class PresenzeTests
    {
        /// <summary>
        /// The three codes cover the cases the totals treat differently: Tipo 1 with no hours input
        /// counts days, Tipo 2 with hours input adds hours, and Tipo 25 is overtime.
        /// </summary>
        private static readonly Presenzecodici Ferie = new Presenzecodici { Id = 1, Codice = "FER", Descrizione = "Ferie", Tipo = 1, swInputOre = false };
        private static readonly Presenzecodici Permesso = new Presenzecodici { Id = 2, Codice = "PER", Descrizione = "Permesso", Tipo = 2, swInputOre = true };
        private static readonly Presenzecodici Straordinario = new Presenzecodici { Id = 3, Codice = "STR", Descrizione = "Straordinario", Tipo = 25, swInputOre = true };

        private static PresenzeVVM Modello()
        {
            var model = (PresenzeVVM)RuntimeHelpers.GetUninitializedObject(typeof(PresenzeVVM));
            model.ListaPresenzecodici = new ObservableCollection<Presenzecodici> { Ferie, Permesso, Straordinario };
            model.DipendenteCorrente = new Dipendenti
            {
                Nome = "ROSSI MARIO",
                DipendentiVarianti = new List<DipendentiOreGiorno> { new DipendentiOreGiorno { TipoOrarioSettimanale = "5", OreSettimanali = 40 } }
            };
            return model;
        }

        /// <summary>
        /// Valore is the day's ordinary hours. Each tuple becomes one code slot, and a null code is
        /// allowed so that an empty slot can be tested.
        /// </summary>
        private static Presenze.Model.Presenze Giorno(int giorno, decimal ore, params (Presenzecodici codice, decimal? valore)[] codici) => new Presenze.Model.Presenze
        {
            Data = new DateTime(2025, 3, giorno),
            Valore = ore,
            PresenzeGestioneCodici = new ObservableCollection<PresenzeGestioneCodici>(codici.Select(c => new PresenzeGestioneCodici { CodicePresenza = c.codice, Valore = c.valore }))
        };

        /// <summary>
        /// GetMethod looks the method up by name only, so an overloaded name would raise
        /// AmbiguousMatchException. The arguments are passed boxed in one array.
        /// </summary>
        private static object Invoca(object oggetto, string metodo, params object[] argomenti) =>
            oggetto.GetType().GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(oggetto, argomenti);

        [Fact]
        public void Totali_del_mese_ordinarie_quadratura_giorni_e_codici()
        {
            var model = Modello();
            // Monday 3 to Thursday 6 March 2025; a 40-hour five-day week gives 8 hours a day.
            model.ListaPresenze = new ObservableCollection<Presenze.Model.Presenze>
            {
                Giorno(3, 8, (Straordinario, 2)),
                Giorno(4, 8),
                Giorno(5, 0, (Ferie, null)),
                Giorno(6, 4, (Permesso, 4), (null, null), (new Presenzecodici { Id = 99, Codice = "XX" }, 5))
            };

            // The period covers all four days.
            var totali = model.CalcolaTotali(new DateTime(2025, 3, 1), new DateTime(2025, 3, 31));

            decimal Valore(string descrizione) => totali.Single(t => t.Descrizione == descrizione).Valore;
            // 8 + 8 + 0 + 4 = 20.
            Assert.Equal(20, Valore("Ordinarie"));
            // The day of leave adds that day's 8 scheduled hours, the permit its 4 hours; overtime
            // (type 25) does not square the day.
            Assert.Equal(32, Valore("Ore quadratura"));
            // Days 3, 4 and 6 have ordinary hours above zero, and day 5, the day of leave, has
            // none.
            Assert.Equal(3, Valore("Giorni Lavorati"));
            // A code without hours counts one a day; an unknown code or an empty slot counts nothing.
            Assert.Equal(1, Valore("Ferie"));
            // Four hours from the permit's single slot.
            Assert.Equal(4, Valore("Permesso"));
            // Two hours of overtime from day 3.
            Assert.Equal(2, Valore("Straordinario"));
            // Six lines: the three fixed totals and one for each known code used. The code with Id
            // 99 gets no line, and the 32 hours of squaring above are 20 ordinary + 8 + 4.
            Assert.Equal(6, totali.Count);

            // Only the days of the period are added.
            Assert.Equal(16, model.CalcolaTotali(new DateTime(2025, 3, 3), new DateTime(2025, 3, 4)).Single(t => t.Descrizione == "Ordinarie").Valore);
        }

        [Fact]
        public void Aggiorna_rifiuta_ore_ordinarie_negative()
        {
            var model = Modello();
            // Day 4 carries -2 ordinary hours.
            model.ListaPresenze = new ObservableCollection<Presenze.Model.Presenze> { Giorno(3, 8), Giorno(4, -2) };

            // The model has no provider: the save is refused before it is reached.
            model.AggiornaPresenze();

            // The message must name the offending hours, -2. The lock keeps other tests from
            // adding to the shared list while it is read.
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains(System.Windows.MessageBox.Shown, m => m.StartsWith("Attenzione le ore ordinarie non possono essere negative") && m.Contains(" ore -2"));
        }

        [Fact]
        public void Matrice_di_stampa_un_giorno_a_riga_un_codice_a_colonna_e_i_totali()
        {
            var model = Modello();
            // February 2025 has 28 days, which sets the number of day rows.
            model.MeseCorrente = 2;
            model.AnnoCorrente = 2025;
            var giorni = new List<StampaPresenze>
            {
                new StampaPresenze { Data = new DateTime(2025, 2, 3), Codice = "ORD", OreGiorni = 8 },
                new StampaPresenze { Data = new DateTime(2025, 2, 4), Codice = "ORD", OreGiorni = 6 },
                new StampaPresenze { Data = new DateTime(2025, 2, 4), Codice = "FER", OreGiorni = 1 }
            };

            // CreaMatrice takes the print rows and returns the matrix behind the print.
            var matrice = (DatiMatrice)Invoca(model, "CreaMatrice", giorni);

            // Date, the two codes, then (5 - 2) x 2 empty columns.
            Assert.Equal(new[] { "Data", "ORD", "FER", "", "", "", "", "", "" }, matrice.Colonne.Select(c => c.Name));
            // 28 days and the totals.
            Assert.Equal(29, matrice.Righe.Count);
            // Row 3 is 4 February: the day in two digits followed by the first three letters of
            // the Italian weekday, martedì, then the ORD hours and the FER value. The row holds
            // only the date and the codes, not the empty columns.
            Assert.Equal(new object[] { "04Mar", 6m, 1m }, matrice.Righe[3]);
            // A day with no print rows still has its row, with zero for each code.
            Assert.Equal(new object[] { "05Mer", 0m, 0m }, matrice.Righe[4]);
            // The last row, after rows 0 to 27 for the days, sums each column: ORD 8 + 6 = 14.
            Assert.Equal(new object[] { "Totali", 14m, 1m }, matrice.Righe[28]);
            // The list view enumerates the rows.
            Assert.Equal(29, ((IEnumerable)matrice).Cast<object[]>().Count());
        }

        /// <summary>
        /// ScriviTotaliMese writes the monthly totals record of the layout: first one line per
        /// code, then one line for the ordinary hours.
        /// </summary>
        [Fact]
        public void Totali_del_mese_nel_tracciato_ore_e_minuti_per_codice_poi_le_ordinarie()
        {
            var model = Modello();
            var import = new PresenzeImport
            {
                Dipendente = new Dipendenti { IdentificativoPresenze = 12 },
                PresenzaDettaglio = new Presenze.Model.Presenze { Valore = 40.5m },
                PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici> { new PresenzeGestioneCodici { CodicePresenza = Permesso, Valore = 8.25m } }
            };
            // The text is copied out before the using block disposes the writer and closes the
            // memory stream.
            var testo = new StringWriter();
            using (var sw = new StreamWriter(new MemoryStream()))
            {
                // The method is given the writer, the value 7, the year, the month and the
                // employee's import data.
                Invoca(model, "ScriviTotaliMese", sw, 7, 2025, 3, import);
                sw.Flush();
                sw.BaseStream.Position = 0;
                testo.Write(new StreamReader(sw.BaseStream).ReadToEnd());
            }
            // The output ends with a newline, so the empty piece after it is dropped.
            var righe = testo.ToString().Split(Environment.NewLine, StringSplitOptions.RemoveEmptyEntries);

            Assert.Equal(2, righe.Length);
            // The head shows 7 padded to four digits, the identifier 12 padded to four digits, and
            // 202503 for the year and month.
            string testa = "AA10007   0012" + new string(' ', 16) + "2202503";
            // A progressive number of eight digits, the code padded to four characters, then 8.25
            // hours written as 008 hours and 15 minutes (0.25 × 60).
            Assert.Equal(testa + "00000001PER 00815", righe[0].Substring(0, 54));
            // The ordinary line uses OL as its code: 40.5 hours become 040 hours and 30 minutes.
            Assert.Equal(testa + "00000002OL  04030", righe[1].Substring(0, 54));
            // Each line is 200 characters long.
            Assert.Equal(54 + 44 + 37 + 65, righe[0].Length);
            // In the ordinary line, the 37 characters from position 98 are all zeros.
            Assert.Equal(new string('0', 37), righe[1].Substring(98, 37));

            // A day total of zero writes no ordinary line.
            import.PresenzaDettaglio.Valore = 0;
            // A second writer keeps this output apart from the first.
            using (var sw = new StreamWriter(new MemoryStream()))
            {
                Invoca(model, "ScriviTotaliMese", sw, 7, 2025, 3, import);
                sw.Flush();
                // Only the code line is left. Every character is ASCII, so the byte length equals
                // the character count.
                Assert.Equal(righe[0].Length + Environment.NewLine.Length, sw.BaseStream.Length);
            }
        }

        [Fact]
        public void Elenco_dipendenti_filtrato_per_nome_senza_maiuscole()
        {
            var model = Modello();
            var rossi = new Dipendenti { Nome = "ROSSI MARIO" };
            // ListaElencoDipendentiFiltroDati is the filter predicate applied to one employee.
            bool Visibile(Dipendenti d) => (bool)Invoca(model, "ListaElencoDipendentiFiltroDati", d);

            // With no filter text nobody is shown.
            Assert.False(Visibile(rossi));
            // Setting the private field directly avoids whatever the property's setter would do.
            // "ssi m" is found inside "ROSSI MARIO" once case is ignored.
            typeof(PresenzeVVM).GetField("descrizelencodipendentifiltro", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, "ssi m");
            Assert.True(Visibile(rossi));
            Assert.False(Visibile(new Dipendenti { Nome = "BIANCHI LUCA" }));
        }

        [Fact]
        public void Statistiche_rifiutano_date_invertite_o_incomplete()
        {
            var model = Modello();
            // The start date falls after the end date.
            model.DallaDataStatistica = new DateTime(2025, 3, 10);
            model.AllaDataStatistica = new DateTime(2025, 3, 1);
            Invoca(model, "StampaStatistiche");
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Attenzione la data di inizio non può essere maggiore della data di fine.", System.Windows.MessageBox.Shown);

            // An end date left at default must be refused. Occurrences are counted before and
            // after the call because the same message may already be in the shared list from other
            // tests.
            model.AllaDataStatistica = default;
            int prima;
            lock (System.Windows.MessageBox.Shown)
                prima = System.Windows.MessageBox.Shown.Count(m => m == "Attenzione verificare le date.");
            Invoca(model, "StampaRiepilogo");
            lock (System.Windows.MessageBox.Shown)
                Assert.True(System.Windows.MessageBox.Shown.Count(m => m == "Attenzione verificare le date.") > prima);
        }

        [Fact]
        public void Variante_in_vigore_la_prima_che_finisce_dopo_il_giorno_altrimenti_l_ultima()
        {
            // Only the variant lookup is used, so no provider state is needed.
            var provider = (PresenzeProvider)RuntimeHelpers.GetUninitializedObject(typeof(PresenzeProvider));
            // aperta has no DataFine and is listed first; marzo ends on 31 March.
            var aperta = new DipendentiOreGiorno { Decorrenza = new DateTime(2025, 4, 1) };
            var marzo = new DipendentiOreGiorno { Decorrenza = new DateTime(2025, 1, 1), DataFine = new DateTime(2025, 3, 31) };
            var dipendente = new Dipendenti { DipendentiVarianti = new List<DipendentiOreGiorno> { aperta, marzo } };

            // On 10 March, marzo is returned even though it comes second in the list.
            Assert.Same(marzo, provider.CercaDipendentiVarianti(dipendente, new DateTime(2025, 3, 10)));
            // On 15 May every dated variant has ended, and the open one is returned.
            Assert.Same(aperta, provider.CercaDipendentiVarianti(dipendente, new DateTime(2025, 5, 15)));
            // A single variant is taken whatever the day.
            dipendente.DipendentiVarianti = new List<DipendentiOreGiorno> { marzo };
            // With one variant only, it is returned even after its DataFine.
            Assert.Same(marzo, provider.CercaDipendentiVarianti(dipendente, new DateTime(2025, 5, 15)));
        }
    }
}
