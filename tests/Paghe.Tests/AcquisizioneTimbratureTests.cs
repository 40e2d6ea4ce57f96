/*
 * Runs the punch-acquisition view model through its own constructor against ProviderProva, a
 * provider subclass that serves one company, terminal settings and two employees. Instead of
 * saving, it keeps the list handed to AggiornaGPTimbrature. Acquisisci writes the given lines to a
 * temporary file and sets a five-day date range, terminals up to 5 and a field layout that matches
 * Riga. It then invokes the private bw_DoWork by reflection and deletes the file. Tests read what
 * the provider received, the error flag and the status line. MessageBox.Shown holds the messages
 * shown and is locked while it is read.
 */
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows;
using AcquisizioneTimbrature.DataAccess;
using AcquisizioneTimbrature.Model;
using AcquisizioneTimbrature.VVModel;

namespace Paghe.Tests
{
    /// <summary>
    /// Punch acquisition (219): the fixed-width reading of the terminal's file, its discards, the
    /// early exits moved to the day before, and the marks that send the user to the review list.
    /// The view model runs through its own constructor; the provider's reads and its save are
    /// replaced, as no SQL Server is here.
    /// </summary>
    public class AcquisizioneTimbratureTests
    {
        private class ProviderProva : AcquisizioneTimbratureProvider
        {
            /// <summary>
            /// Stays null until AggiornaGPTimbrature runs, so null means the save was never
            /// reached.
            /// </summary>
            public ObservableCollection<Gptimbrature> Salvate;
            /// <summary>
            /// Handed to Dgpresenze.OraFineGiornata; null means no exit is moved to the day before.
            /// </summary>
            public TimeSpan? OraFineGiornata;
            public override ObservableCollection<Aziende> CaricaAziende() =>
                new ObservableCollection<Aziende> { new Aziende { Id = 3, Codice = 3, RagionprineVane = "ALFA SRL" } };
            public override Dgpresenze CaricaDGPresenze() => new Dgpresenze { Terminale = 1, OraFineGiornata = OraFineGiornata };
            /// <summary>
            /// Employees are found by IdentificativoPresenze, so only badges 42 and 7 belong to the
            /// company and a line with 99 is discarded.
            /// </summary>
            public override ObservableCollection<Dipendenti> CaricaDipendentiLista(AcquisizioneTimbrature.Model.AcquisizioneTimbrature filtro) =>
                new ObservableCollection<Dipendenti>
                {
                    new Dipendenti { IdentificativoPresenze = 42, RagionprineVane = "ROSSI MARIO" },
                    new Dipendenti { IdentificativoPresenze = 7, RagionprineVane = "BIANCHI ANNA" }
                };
            public override void AggiornaGPTimbrature(AcquisizioneTimbrature.Model.AcquisizioneTimbrature filtro, ObservableCollection<Gptimbrature> timbrature) =>
                Salvate = timbrature;
        }

        // Company (3), badge (5), day, month, two-digit year, hour, minutes (2 each), direction (1), terminal (2).
        private static string Riga(int badge, int giorno, int ora, int minuti, string verso = "I", int terminale = 1) =>
            $"003{badge:00000}{giorno:00}0325{ora:00}{minuti:00}{verso}{terminale:00}";

        /// <summary>
        /// Each string in righe becomes one line of the file, in the given order.
        /// </summary>
        private static (AcquisizioneTimbratureVVM model, ProviderProva provider) Acquisisci(TimeSpan? fineGiornata, params string[] righe)
        {
            var provider = new ProviderProva { OraFineGiornata = fineGiornata };
            var model = new AcquisizioneTimbratureVVM(provider);
            // Company 3 matches the "003" that every Riga line starts with.
            model.CaricaAzienda(3);
            model.AcquisizioneTimbratureCorrente.DallaData = new DateTime(2025, 3, 10);
            model.AcquisizioneTimbratureCorrente.AllaData = new DateTime(2025, 3, 14);
            // Terminals above 5 fall outside the range, as the line with terminal 6 shows.
            model.AcquisizioneTimbratureCorrente.AlTerminale = 5;
            // GetTempFileName creates the file; the finally deletes it even when the reflected
            // call throws.
            string file = Path.GetTempFileName();
            File.WriteAllLines(file, righe);
            // Zero-based offsets and lengths that match Riga: company 0, badge 3, day 8, month 10,
            // year 12, hour 14, minutes 16, direction 18, terminal 19; "I" marks an entry.
            model.GPParametriTerminaleCorrente = new GpParametriTerminale
            {
                AziendaPosizione = 0, AziendaLunghezza = 3, BadgePosizione = 3, BadgeLunghezza = 5,
                GiornoPosizione = 8, GiornoLunghezza = 2, MesePosizione = 10, MeseLunghezza = 2, AnnoPosizione = 12, AnnoLunghezza = 2,
                OraPosizione = 14, OraLunghezza = 2, MinutiPosizione = 16, MinutiLunghezza = 2,
                VersoPosizione = 18, VersoLunghezza = 1, TerminalePosizione = 19, TerminaleLunghezza = 2,
                VersoCarattereIngresso = "I", PathEsportaFile = file
            };
            try
            {
                // The worker method is called directly with null arguments, so the whole reading
                // runs on the test thread before the asserts.
                typeof(AcquisizioneTimbratureVVM).GetMethod("bw_DoWork", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, new object[] { null, null });
            }
            finally
            {
                File.Delete(file);
            }
            return (model, provider);
        }

        [Fact]
        public void Acquisizione_legge_il_file_a_campi_fissi()
        {
            var (model, provider) = Acquisisci(null, Riga(42, 12, 8, 30), Riga(42, 12, 17, 5, "O", 0));

            Assert.Equal(2, provider.Salvate.Count);
            var ingresso = provider.Salvate[0];
            // The company comes from the line's first three characters and is stored as a short.
            Assert.Equal((short)3, ingresso.IdAzienda);
            Assert.Equal(42, ingresso.Badge);
            Assert.Equal(new DateTime(2025, 3, 12), ingresso.DataTimbratura);
            // With no end-of-day hour the effective date equals the punch date.
            Assert.Equal(ingresso.DataTimbratura, ingresso.DataEffettiva);
            Assert.Equal(new TimeSpan(8, 30, 0), ingresso.OraTimbratura);
            // The entry character "I" is stored as "E".
            Assert.Equal("E", ingresso.Verso);
            // Any other direction character is an exit; terminal 0 counts as terminal 1.
            Assert.Equal("U", provider.Salvate[1].Verso);
            // The exit line carries terminal 0.
            Assert.Equal(1, provider.Salvate[1].Terminale);
            // No flag and an empty status line: nothing needs review.
            Assert.False(model.AcquisizioneTimbratureCorrente.swErrori);
            Assert.Equal(string.Empty, model.RigaStato);
        }

        [Fact]
        public void Scarti_terminale_date_doppioni_e_badge()
        {
            var (_, provider) = Acquisisci(null,
                Riga(42, 12, 8, 0),
                Riga(42, 12, 9, 0, terminale: 6),   // terminal out of range
                Riga(42, 15, 8, 0),                 // after the range
                Riga(42, 12, 8, 0),                 // read already
                Riga(99, 12, 8, 0),                 // no employee of the company
                Riga(7, 12, 0, 0));                 // midnight becomes one minute past

            // Only the first 8:00 line of badge 42 survives; the badge 7 line at 0:00 is kept and
            // stored as 1 minute.
            Assert.Equal(new[] { (42, 8 * 60), (7, 1) }, provider.Salvate.Select(t => (t.Badge, (int)t.OraTimbratura.TotalMinutes)));
        }

        [Fact]
        public void Uscita_prima_di_fine_giornata_va_al_giorno_prima()
        {
            // With the day ending at 5:00, the 3:30 exit moves to the 11th; the 3:45 entry stays
            // because it is an entry, and the 6:00 exit stays because it is after the limit.
            var (_, provider) = Acquisisci(new TimeSpan(5, 0, 0), Riga(42, 12, 3, 30, "O"), Riga(42, 12, 3, 45), Riga(42, 12, 6, 0, "O"));

            Assert.Equal(new[] { 11, 12, 12 }, provider.Salvate.Select(t => t.DataTimbratura.Day));
            // All three keep the 12th as effective date, the day read from the file.
            Assert.All(provider.Salvate, t => Assert.Equal(12, t.DataEffettiva.Day));
        }

        [Fact]
        public void Timbrature_sospette_segnalano_errori()
        {
            // Two punches one minute apart.
            Assert.True(Acquisisci(null, Riga(42, 12, 8, 0), Riga(42, 12, 8, 1, "O")).model.AcquisizioneTimbratureCorrente.swErrori);
            // Two minutes apart is fine.
            Assert.False(Acquisisci(null, Riga(42, 12, 8, 0), Riga(42, 12, 8, 2, "O")).model.AcquisizioneTimbratureCorrente.swErrori);
            // More than four punches of one badge in a day; all are still stored.
            var (model, provider) = Acquisisci(null, Riga(42, 12, 8, 0), Riga(42, 12, 12, 0, "O"), Riga(42, 12, 13, 0), Riga(42, 12, 17, 0, "O"), Riga(42, 12, 18, 0));
            // Five punches of one badge in a day exceed four and set the flag.
            Assert.True(model.AcquisizioneTimbratureCorrente.swErrori);
            // The flag only marks the day for review; all five punches still reach the save.
            Assert.Equal(5, provider.Salvate.Count);
        }

        [Fact]
        public void Riga_errata_o_file_mancante_non_salvano_nulla()
        {
            // In the second line the hour field holds "0X", which cannot be read as a number.
            var (_, provider) = Acquisisci(null, Riga(42, 12, 8, 0), "003000421203250X00I01");
            // One bad line stops the save for the whole file, valid first line included.
            Assert.Null(provider.Salvate);
            // The message names the unreadable field's text.
            lock (MessageBox.Shown) Assert.Contains(MessageBox.Shown, m => m.Contains("0X"));

            var senzaFile = new ProviderProva();
            var model = new AcquisizioneTimbratureVVM(senzaFile);
            model.CaricaAzienda(3);
            // Only the path is set, and it names a file the test never writes.
            model.GPParametriTerminaleCorrente = new GpParametriTerminale { PathEsportaFile = Path.Combine(Path.GetTempPath(), "nessuna-timbratura.txt") };
            typeof(AcquisizioneTimbratureVVM).GetMethod("bw_DoWork", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, new object[] { null, null });
            // With the file absent nothing reaches the provider.
            Assert.Null(senzaFile.Salvate);
        }

        [Fact]
        public void Acquisisci_rifiuta_date_invertite()
        {
            var provider = new ProviderProva();
            var model = new AcquisizioneTimbratureVVM(provider);
            model.AcquisizioneTimbratureCorrente.DallaData = new DateTime(2025, 3, 14);
            model.AcquisizioneTimbratureCorrente.AllaData = new DateTime(2025, 3, 10);

            // The start date is after the end date.
            model.AcquisisciCommand.Execute(null);

            lock (MessageBox.Shown) Assert.Contains("Attenzione verificare le date", MessageBox.Shown);
            // The date check stops the command before any terminal parameters are loaded.
            Assert.Null(model.GPParametriTerminaleCorrente);
        }
    }
}
