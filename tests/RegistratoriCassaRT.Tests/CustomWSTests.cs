using RegistratoreRT;

namespace RegistratoriCassaRT.Tests
{
    /// <summary>138 against the stand-in register, Custom web service (CWSRT).</summary>
    public class CustomWSTests
    {
        private const string Matricola = "99MEY123456";

        /// <summary>
        /// Writes the command, with its XML declaration, where the program reads it, and returns
        /// the folder to pass to Esegui.
        /// </summary>
        private static string Comando(string cartella, string xml)
        {
            File.WriteAllText(Path.Combine(cartella, "scontrino.txt"), "<?xml version=\"1.0\" encoding=\"utf-8\"?>\r\n" + xml);
            return cartella;
        }

        [Fact]
        public void Vendita_EmetteLoScontrinoELoRiporta()
        {
            using var rt = new RegistratoreStandIn(Matricola, ultimaChiusura: 41);
            string cartella = Comando(Programma.NuovaCartella(),
                "<printerFiscalReceipt><beginFiscalReceipt/><printRecItem description=\"CAFFE\" quantity=\"1\" unitPrice=\"1,00\" department=\"1\"/><endFiscalReceipt/></printerFiscalReceipt>");

            string risposta = Programma.Esegui(cartella, Programma.Testata("CWSRT", "V", rt.Indirizzo, Matricola));

            // The reply joins the receipt number 0001, the closing after the last one (41 + 1 =
            // 42, four digits) and the serial.
            Assert.Equal("Scontrino n. : 0001-0042-" + Matricola, risposta);
            Assert.Equal(1, rt.UltimoScontrino);
        }

        [Fact]
        public void ChiusuraGiornaliera_ChiudeIlRegistratore()
        {
            using var rt = new RegistratoreStandIn(Matricola);
            string cartella = Comando(Programma.NuovaCartella(), "<printerFiscalReport><printXZReport></printXZReport></printerFiscalReport>");

            string risposta = Programma.Esegui(cartella, Programma.Testata("CWSRT", "CG", rt.Indirizzo, Matricola));

            // A successful close replies with an empty string.
            Assert.Equal(string.Empty, risposta);
            Assert.Equal(1, rt.UltimaChiusura);
        }

        [Fact]
        public void DatiRT_ModelloMatricolaDataENumeroUltimaChiusura()
        {
            using var rt = new RegistratoreStandIn(Matricola, "KUBE II RT", ultimaChiusura: 7);
            string cartella = Programma.NuovaCartella();

            // No command file is written, since the data request needs only the header; with 7
            // closings the number reads 0007 and the date field is twelve zeros.
            string risposta = Programma.Esegui(cartella, Programma.Testata("CWSRT", "RT", rt.Indirizzo, Matricola));

            // The layout 187 reads back: model at 5-36, serial at 38-48, date at 50-61, number at 63-66.
            Assert.Equal("RT : " + "KUBE II RT".PadRight(32) + "-" + Matricola + "-000000000000-0007", risposta);
        }

        [Fact]
        public void ComandoLibero_RiportaLaRispostaDelRegistratore()
        {
            using var rt = new RegistratoreStandIn(Matricola);
            string cartella = Comando(Programma.NuovaCartella(), "<printerCommand><directIO command=\"1109\" data=\"\"/></printerCommand>");

            string risposta = Programma.Esegui(cartella, Programma.Testata("CWSRT", "CMD", rt.Indirizzo, Matricola));

            // An accepted command comes back with the register's five-digit return code.
            Assert.Equal("CMD : 00000", risposta);
        }

        [Fact]
        public void ComandoRifiutato_RiportaCodiceEDescrizione()
        {
            using var rt = new RegistratoreStandIn(Matricola);
            string cartella = Comando(Programma.NuovaCartella(), "<printerCommand><directIO command=\"9999\" data=\"\"/></printerCommand>");

            string risposta = Programma.Esegui(cartella, Programma.Testata("CWSRT", "CMD", rt.Indirizzo, Matricola));

            // A refused command reports the register's numeric code and its description after the
            // "CMD :" prefix.
            Assert.Equal("Errore - CMD : 65536 - Comando sconosciuto", risposta);
        }

        [Fact]
        public void MatricolaErrata_IlRegistratoreRifiutaLeCredenziali()
        {
            using var rt = new RegistratoreStandIn(Matricola);
            string cartella = Comando(Programma.NuovaCartella(), "<printerCommand><directIO command=\"1109\" data=\"\"/></printerCommand>");

            string risposta = Programma.Esegui(cartella, Programma.Testata("CWSRT", "CMD", rt.Indirizzo, "11MEY000000"));

            Assert.StartsWith("Errore - ", risposta);
            Assert.Contains("401", risposta);
        }

        [Fact]
        public void RegistratoreIrraggiungibile_ErroreRiportato()
        {
            string cartella = Comando(Programma.NuovaCartella(), "<printerCommand><directIO command=\"1109\" data=\"\"/></printerCommand>");

            string risposta = Programma.Esegui(cartella, Programma.Testata("CWSRT", "CMD", Programma.IndirizzoChiuso(), Matricola));

            // The cause of the failure is reported, not a generic error.
            Assert.Matches("^Errore - (?!generico)", risposta);
        }

        [Fact]
        public void Ristampa_NonImplementata_NonContattaIlRegistratore()
        {
            using var rt = new RegistratoreStandIn(Matricola);

            string risposta = Programma.Esegui(Programma.NuovaCartella(), Programma.Testata("CWSRT", "R", rt.Indirizzo, Matricola));

            Assert.Equal("Errore - Funzione di ristampa ultimo scontrino non implementata", risposta);
            Assert.Equal(0, rt.Richieste);
        }
    }
}
