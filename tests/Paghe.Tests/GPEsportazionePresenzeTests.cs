/*
 * Builds the export view model without its constructor, points it at a temporary file of its own,
 * and runs the private background work method directly so the output can be read back from disk.
 * Each test picks the format through TipoEsportazione, where null gives the fixed-width line, and
 * checks the file's lines, its XML, or that it is gone. The last test instead calls the private
 * method that starts the export, to see that an empty path shows a message and writes no file.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Xml.Linq;
using GPEsportazionePresenze.Model;
using GPEsportazionePresenze.VVModel;

namespace Paghe.Tests
{
    /// <summary>
    /// The attendance export (119): the fixed-width line, the badge width of DNRBADGE, the XML
    /// grouped by employee, the formats that write nothing, and the path check before the export. The
    /// view model's constructor reads the database, so it is made without it.
    /// </summary>
    public class GPEsportazionePresenzeTests : IDisposable
    {
        /// <summary>
        /// A new GUID for each test instance keeps parallel tests from sharing the file.
        /// </summary>
        private readonly string file = Path.Combine(Path.GetTempPath(), "gpesp" + Guid.NewGuid().ToString("N") + ".txt");

        /// <summary>
        /// Removes the file after each test, whether or not the export wrote it.
        /// </summary>
        public void Dispose() { if (File.Exists(file)) File.Delete(file); }

        private GPEsportazionePresenzeVVM Modello(string tipo, params GPDatiEsportazionePresenze[] righe)
        {
            // Only the company, the export settings and the rows are set; the rest of the model
            // keeps default values.
            var model = (GPEsportazionePresenzeVVM)RuntimeHelpers.GetUninitializedObject(typeof(GPEsportazionePresenzeVVM));
            model.AziendaCorrente = new Aziende { Id = 1, Codice = 12, PartitaIva = "00000000000" };
            model.GPEsportazionePresenzeCorrente = new GPEsportazionePresenze.Model.GPEsportazionePresenze
            {
                Azienda = model.AziendaCorrente, PathEsportazione = file, TipoEsportazione = tipo, swGiornateAperte = true
            };
            model.ListaGPEsportazionePresenze = new ObservableCollection<GPDatiEsportazionePresenze>(righe);
            return model;
        }

        /// <summary>
        /// One exported day in March 2024 for the given badge, with the worked hours and one detail
        /// row per code and hours pair, every detail row on presence code id 1.
        /// </summary>
        private static GPDatiEsportazionePresenze Riga(int badge, int giorno, TimeSpan? ore, params (string codice, TimeSpan ore)[] dettaglio) => new GPDatiEsportazionePresenze
        {
            IdentificativoPresenze = badge, RagionprineVane = "Rossi", DataOdierna = new DateTime(2024, 3, giorno), OreLavorate = ore,
            GPDatiEsportazionePresenzeDettaglio = dettaglio.Select(d => new GPDatiEsportazionePresenzeDettaglio { CodicePresenza = d.codice, Ore = d.ore, IdPresenzeCodici = 1 }).ToList()
        };

        /// <summary>
        /// Runs the background work synchronously with a null sender and null event arguments.
        /// </summary>
        private static void Scrivi(GPEsportazionePresenzeVVM model) =>
            typeof(GPEsportazionePresenzeVVM).GetMethod("bw_DoWork", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, new object[] { null, null });

        [Fact]
        public void La_riga_a_tracciato_fisso_porta_azienda_badge_data_ore_e_codici()
        {
            Scrivi(Modello(null, Riga(7, 5, new TimeSpan(7, 45, 0), ("FE", new TimeSpan(8, 0, 0)), ("PR", new TimeSpan(1, 20, 0)))));
            // 7 h 45 is written as 007.75 and 1 h 20 as 001.33 (80/60 = 1.333…), both in decimal
            // hours; the badge is padded to four digits, the date is yyyyMMdd, and each code is
            // padded to three characters before its hours.
            Assert.Equal(new[] { "001201" + "0007" + "20240305" + "007.75" + "FE 008.00" + "PR 001.33" }, File.ReadAllLines(file));
        }

        [Fact]
        public void DNRBADGE_scrive_il_badge_su_dieci_cifre_e_sei_spazi_senza_ore()
        {
            // The old content shows that the export replaces the file rather than appending to it.
            File.WriteAllText(file, "vecchio\n");
            Scrivi(Modello("DNRBADGE", Riga(7, 5, null)));
            // The badge takes ten digits and six spaces follow the date in place of hours.
            Assert.Equal(new[] { "001201" + "0000000007" + "20240305" + "      " }, File.ReadAllLines(file));
        }

        [Fact]
        public void L_XML_raggruppa_i_movimenti_per_dipendente()
        {
            // Two days for badge 7 (one with worked hours, one with an FE detail) and one day for
            // badge 9.
            Scrivi(Modello("ZUCCTRRIPW", Riga(7, 5, new TimeSpan(8, 30, 0)), Riga(7, 6, null, ("FE", new TimeSpan(8, 0, 0))), Riga(9, 5, new TimeSpan(4, 0, 0))));
            var dipendenti = XDocument.Load(file).Root.Elements("Dipendente").ToList();
            Assert.Equal(new[] { "7", "9" }, dipendenti.Select(d => (string)d.Attribute("CodDipendenteRilPres")));
            var movimenti = dipendenti[0].Element("Movimenti").Elements("Movimento").ToList();
            // The worked hours appear as movement "01" and the detail keeps its own code.
            Assert.Equal(new[] { "01", "FE" }, movimenti.Select(m => (string)m.Element("CodGiustificativoUfficiale")));
            // 8 h 30 is split into whole hours and the remaining minutes; the date is written as
            // yyyy-MM-dd.
            Assert.Equal(new[] { "2024-03-05", "8", "30" }, new[] { "Data", "NumOre", "NumMinuti" }.Select(n => (string)movimenti[0].Element(n)));
        }

        [Fact]
        public void I_tracciati_senza_scrittura_tolgono_il_file_vecchio()
        {
            File.WriteAllText(file, "vecchio\n");
            // A format that writes nothing still removes the previous file.
            Scrivi(Modello("JOB", Riga(7, 5, new TimeSpan(8, 0, 0))));
            Assert.False(File.Exists(file));
        }

        [Fact]
        public void Senza_percorso_non_si_esporta_e_nessun_file_e_scritto()
        {
            var model = Modello(null);
            model.GPEsportazionePresenzeCorrente.PathEsportazione = "";
            int prima;
            // Shown collects the texts of displayed messages; counting it first lets the check
            // look only at this call's messages, and the lock keeps other tests from changing it
            // in the meantime.
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count;
            typeof(GPEsportazionePresenzeVVM).GetMethod("Esporta", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("percorso per l'esportazione", string.Join("|", System.Windows.MessageBox.Shown.Skip(prima)));
            Assert.False(File.Exists(file));
        }
    }
}
