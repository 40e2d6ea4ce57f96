using RegistratoreRT;

namespace RegistratoriCassaRT.Tests
{
    /// <summary>138 against the stand-in register, Epson fiscal web service (EPSRT): the SOAP
    /// envelopes it builds are read by the register, and its answers are parsed through the
    /// CommandIO, CommandqueryPrinterStatus, CommandVoid and CommandCG envelopes.</summary>
    public class EpsonTests
    {
        private const string Matricola = "99MEY123456";

        private static string Soap(string corpo)
        {
            return "<s:Envelope xmlns:s=\"http://schemas.xmlsoap.org/soap/envelope/\">\r\n<s:Body>\r\n" + corpo + "\r\n</s:Body>\r\n</s:Envelope>\r\n";
        }

        [Fact]
        public void DatiRT_LeggeMatricolaModelloEUltimaChiusura()
        {
            using var rt = new RegistratoreStandIn(Matricola, ultimaChiusura: 7);

            // No serial in the header: it is rebuilt from directIO 3217 and the status query.
            string risposta = Programma.Esegui(Programma.NuovaCartella(), Programma.Testata("EPSRT", "RT", rt.Indirizzo, ""));

            Assert.Equal("RT : " + "FP-90III Rel.  09.01".PadRight(32) + "-" + Matricola + "-" + new string(' ', 12) + "-0007", risposta);
        }

        [Fact]
        public void Vendita_NumeroScontrinoEChiusuraDallaRisposta()
        {
            using var rt = new RegistratoreStandIn(Matricola, ultimaChiusura: 41);
            string cartella = Programma.NuovaCartella();
            // The sale file as 187 writes it.
            File.WriteAllText(Path.Combine(cartella, "Scontrino.txt"), Soap("<printerFiscalReceipt>\r\n<beginFiscalReceipt operator=\"1\"/>\r\n<printRecItem operator=\"1\" description=\"CAFFE\" quantity=\"1\" unitPrice=\"1,00\" department=\"1\"/>\r\n<endFiscalReceipt operator=\"1\"/>\r\n</printerFiscalReceipt>"));

            string risposta = Programma.Esegui(cartella, Programma.Testata("EPSRT", "V", rt.Indirizzo, Matricola));

            Assert.Equal("Scontrino n. : 0001-0042-" + Matricola, risposta);
            Assert.Equal(1, rt.UltimoScontrino);
        }

        [Fact]
        public void ChiusuraGiornaliera_ChiudeIlRegistratore()
        {
            using var rt = new RegistratoreStandIn(Matricola);
            string cartella = Programma.NuovaCartella();
            File.WriteAllText(Path.Combine(cartella, "scontrino.txt"), Soap("<printerFiscalReport>\r\n<printXZReport operator=\"1\"/>\r\n</printerFiscalReport>"));

            string risposta = Programma.Esegui(cartella, Programma.Testata("EPSRT", "CG", rt.Indirizzo, Matricola));

            Assert.Equal(string.Empty, risposta);
            Assert.Equal(1, rt.UltimaChiusura);
        }

        [Fact]
        public void ComandoRifiutato_DescrizioneDalCodiceDiStato()
        {
            using var rt = new RegistratoreStandIn(Matricola);
            string cartella = Programma.NuovaCartella();
            File.WriteAllText(Path.Combine(cartella, "scontrino.txt"), Soap("<printerCommand>\r\n<directIO command=\"9999\" data=\"01\"/>\r\n</printerCommand>"));

            string risposta = Programma.Esegui(cartella, Programma.Testata("EPSRT", "CMD", rt.Indirizzo, Matricola));

            // The error is reported once and the run ends there.
            Assert.Equal("Errore - WS - Comando non programmato,22", risposta);
        }
    }
}
