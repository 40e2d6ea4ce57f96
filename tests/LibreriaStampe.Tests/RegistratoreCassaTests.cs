/*
 * Tests the UDP register path of Rt.RegistratoreCassaRT and RegistratoreCassaFunzioni, which write
 * Scontrino.txt and start an executable under Eseguibili\RegistratoriCassaRT with one argument.
 * The constructor puts a shell script in that place: it appends each argument to argomenti.txt,
 * stays silent for an FC call and otherwise prints risposta.txt. A test sets the answer with
 * Risponde, calls the library, then compares the lines written, the arguments received and the
 * parsed RispostaRT. The shared collection runs these tests one after another with the network
 * register tests, which use the same static settings and folder.
 */
using System.Collections.ObjectModel;
using System.Globalization;
using Libreria;
using LibreriaModelStampe.Model;
using Documento = LibreriaModelStampe.Model.RegistratoreCassa;
using Rt = LibreriaStampe.RegistratoreCassa.Metodi;
using static LibreriaStampe.Tests.Scontrini;

namespace LibreriaStampe.Tests
{
    /// <summary>The serial, date and receipt rows the register tests share.</summary>
    internal static class Scontrini
    {
        /// <summary>
        /// Register serial shared by both test classes; it reappears in headers, void references
        /// and parsed answers.
        /// </summary>
        public const string Matricola = "99MEX000123";
        public static readonly DateTime Data = new DateTime(2022, 6, 30);

        /// <summary>
        /// Totale is quantita x prezzo, and a row with no tipo is sent as an ordinary item line
        /// (3/S/...).
        /// </summary>
        public static RegistratoreCassaDettaglio Riga(string descrizione, decimal quantita, decimal prezzo, int reparto, string tipo = null) =>
            new RegistratoreCassaDettaglio { TipoRigo = tipo, DescrizioneRigo = descrizione, Quantita = quantita, PrezzoUnitario = prezzo, Totale = quantita * prezzo, RepartoIva = reparto };
    }

    /// <summary>
    /// 187: the receipts built for a fiscal register and handed to 138's program. In its place, in
    /// the folder where 187 looks for it, stands a small script: it records the argument it gets
    /// (the header, then the lines joined by '|') and answers as 138 does. The lines are also read
    /// from the Scontrino.txt that 187 writes. The document date comes before July 2022, when the
    /// RT module's activation (read from SQL Server) is not asked for.
    /// </summary>
    [Collection("Registratore")]
    public class RegistratoreCassaTests : IDisposable
    {
        private readonly string cartella;
        /// <summary>
        /// Captured by the field initializer, which runs before the constructor body changes the
        /// culture.
        /// </summary>
        private readonly CultureInfo culturaPrima = CultureInfo.CurrentCulture;

        public RegistratoreCassaTests()
        {
            CultureInfo.CurrentCulture = new CultureInfo("it-IT");
            InfoGlobali.ModalitaDebug = false;
            Varie.RiposizionaDirectory();
            // The folder exactly as 187 names it (on this machine the backslashes are part of a name).
            cartella = Environment.CurrentDirectory + "\\Eseguibili\\RegistratoriCassaRT";
            Directory.CreateDirectory(cartella);
            string programma = cartella + "\\RegistratoriCassaRT.exe";
            // The script answers only through its exit and its output: an argument containing
            // ',FC,' ends with no output, and any other call prints risposta.txt, or nothing if
            // that file is missing.
            File.WriteAllText(programma,
                "#!/bin/sh\n" +
                "printf '%s\\n' \"$1\" >> argomenti.txt\n" +
                "case \"$1\" in *,FC,*) exit 0;; esac\n" +
                "cat risposta.txt 2>/dev/null\n");
            // The library can only start the script once the execute bit is set;
            // File.SetUnixFileMode is not supported on Windows, so these tests need a Unix host.
            File.SetUnixFileMode(programma, UnixFileMode.UserRead | UnixFileMode.UserWrite | UnixFileMode.UserExecute);
            // Each test starts with no recorded calls; File.Delete does nothing when the file is
            // absent.
            File.Delete(Path.Combine(cartella, "argomenti.txt"));
            // Default sale answer, which the sale test expects to be parsed as receipt 0034,
            // closure 0012 and the serial.
            Risponde("Scontrino n. : 0034-0012-" + Matricola);
        }

        public void Dispose()
        {
            CultureInfo.CurrentCulture = culturaPrima;
        }

        private void Risponde(string risposta) => File.WriteAllText(Path.Combine(cartella, "risposta.txt"), risposta);

        /// <summary>
        /// Returns an empty array when the script never ran, which is how the rejection tests show
        /// that no call was made.
        /// </summary>
        private string[] Argomenti()
        {
            string file = Path.Combine(cartella, "argomenti.txt");
            return File.Exists(file) ? File.ReadAllLines(file) : Array.Empty<string>();
        }

        private string[] RigheScontrino() => File.ReadAllLines(cartella + "\\Scontrino.txt");

        private static Documento Scontrino(string movimento, params RegistratoreCassaDettaglio[] righe) => new Documento
        {
            TipoRegistratore = TipoRegistratoreCassa.UDP,
            TipoMovimento = movimento,
            DataDocumento = Data,
            IndirizzoIP = "127.0.0.1",
            PortaIndirizzoIP = 9100,
            Matricola = Matricola,
            ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>(righe),
            TotaleDocumento = righe.Sum(x => x.Totale),
        };

        [Fact]
        public void Vendita_MandaIntestazioneERigheEDaIlNumeroDelloScontrino()
        {
            // The C row is a comment line; a '/' in it would clash with the field separator, and
            // the expected line shows it turned into '-'.
            var scontrino = Scontrino("V", Riga("Caffe", 2, 1.50m, 2), new RegistratoreCassaDettaglio { TipoRigo = "C", DescrizioneRigo = "Grazie/arrivederci" }, Riga("Pranzo", 1, 10m, 0));
            scontrino.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso> { new RegistratoreCassaIncasso { TipoIncasso = 1, ImportoIncasso = 13m, DescrizioneIncasso = "Contanti" } };

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            string[] righe = { ">////", "3/S/Caffe//2.00/1.50/2////", "7/1/1/Grazie-arrivederci/", "3/S/Pranzo//1.00/10.00/1////", "5/1/0///////" };
            Assert.Equal(righe, RigheScontrino());
            const string intestazione = "HYDRT,V,30/06/2022,TCP,127.0.0.1,9100,UDP,1," + Matricola + ",N,N";
            // Two calls, in this order: first the header alone with FC in place of V, then the
            // full sale as the header plus the lines joined by '|'.
            Assert.Equal(new[] { intestazione.Replace(",V,", ",FC,"), intestazione + "|" + string.Join("|", righe) }, Argomenti());
            Assert.True(string.IsNullOrEmpty(risposta.Risposta));
            Assert.Equal("0034", risposta.NrScontrino);
            Assert.Equal("0012", risposta.NrChiusura);
            Assert.Equal(Matricola, risposta.Matricola);
        }

        [Fact]
        public void CopiaDiCortesia_DopoLaVenditaConIlRiferimento()
        {
            var scontrino = Scontrino("V", Riga("Caffe", 1, 1.20m, 1));
            scontrino.swCopiaCortesia = true;

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            string[] argomenti = Argomenti();
            // Four calls in all, with the courtesy copy (CC) last; its reference 'Rif.DOC
            // 0012-0034' puts the closure before the receipt number and writes the date with
            // dashes.
            Assert.Equal(4, argomenti.Length);
            Assert.StartsWith("HYDRT,CC,30/06/2022,", argomenti[3]);
            Assert.EndsWith("|7/1/1/SCONTRINO DI CORTESIA/|7/1/1/Rif.DOC 0012-0034   del 30-06-2022/|7/1/1/Caffe/|m/", argomenti[3]);
            Assert.Equal("0034", risposta.NrScontrino);
        }

        [Fact]
        public void ChiusuraGiornalieraDalleFunzioni_IntestazioneConLIndirizzoDelRegistratore()
        {
            var stampante = new Libreria.Model.stampantiruoli { RTTipo = "HYDRT", RTIndirizzoIP = "127.0.0.1", RTPorta = "9100", RTMatricola = Matricola };

            Rt.RegistratoreCassaFunzioni("CG", Data, stampante);

            // The daily closure writes a single line, and its header takes type, address, port and
            // serial from the stampantiruoli record instead of from a receipt; it is the second
            // recorded call.
            Assert.Equal(new[] { "x/7//////" }, RigheScontrino());
            Assert.Equal("HYDRT,CG,30/06/2022,TCP,127.0.0.1,9100,UDP,1," + Matricola + ",N,N|x/7//////", Argomenti()[1]);
        }

        [Fact]
        public void DocumentoPdf_RichiestaPrimaDellaVenditaEFlagNellIntestazione()
        {
            var scontrino = Scontrino("V", Riga("Caffe", 1, 1.20m, 1));
            scontrino.swPdf = true;

            Rt.RegistratoreCassaRT(scontrino);

            // With swPdf the I/... line goes before the opening line, and the last header flag
            // turns from N to S.
            Assert.Equal(new[] { "I/123456789/0", ">////", "3/S/Caffe//1.00/1.20/1////", "5/1/0///////" }, RigheScontrino());
            Assert.EndsWith("," + Matricola + ",N,S|I/123456789/0|>////|3/S/Caffe//1.00/1.20/1////|5/1/0///////", Argomenti()[1]);
        }

        [Fact]
        public void Annullo_DalRiferimentoDelloScontrino()
        {
            var stampante = new Libreria.Model.stampantiruoli { RTTipo = "HYDRT" };

            // The reference is read as closure 0012, receipt 0034, date 10/06/2022 and the serial;
            // the date is sent as 10062022 and the serial goes on a line of its own.
            RispostaRT risposta = Rt.RegistratoreCassaFunzioni("AN", stampante, "0012003410/06/2022" + Matricola, Data);

            Assert.Equal(new[] { "+/1/10062022/0012/0034/", Matricola }, RigheScontrino());
            Assert.Equal(2, Argomenti().Length);
            Assert.StartsWith("HYDRT,AN,30/06/2022,", Argomenti()[1]);
            Assert.EndsWith("|+/1/10062022/0012/0034/|" + Matricola, Argomenti()[1]);
            Assert.Equal("0034", risposta.NrScontrino);
        }

        [Fact]
        public void Reso_RiferimentoERigheConCodiceN()
        {
            var scontrino = Scontrino("RS", Riga("Maglia", 1, 25m, 1));
            scontrino.DataScontrino = new DateTime(2022, 6, 10);
            scontrino.ChiusuraScontrino = 12;
            scontrino.NumeroScontrino = 34;

            Rt.RegistratoreCassaRT(scontrino);

            // A return opens with '-' followed by the original date, the zero-padded closure (12
            // to 0012) and number (34 to 0034) and the serial, and its items use N where a sale
            // uses S.
            Assert.Equal(new[] { "-/10062022/0012/0034/" + Matricola + "/", "3/N/Maglia//1.00/25.00/1////", "5/1/0///////" }, RigheScontrino());
        }

        [Fact]
        public void AccontiEScontiDiRiga()
        {
            // An R row whose text starts with ACCONTO becomes two lines: an 'Acconto su reparto'
            // line at 0.00, then a V line with the rest of the text; reparto 0 again becomes 1.
            var acconto = Riga("ACCONTO Camera 12", 1, 50m, 0, "R");
            // An H row with no quantity is sent with quantity 1 and its Totale as the price.
            var caparra = new RegistratoreCassaDettaglio { TipoRigo = "H", DescrizioneRigo = "Caparra", Totale = 20m, RepartoIva = 3 };
            var scontata = Riga("Cena", 2, 30m, 2);
            scontata.Sconto01 = 10m;
            scontata.ScontoImporto = 1.5m;
            var omaggio = Riga("Vino", 1, 12m, 1);
            // A goods discount (M) takes off the whole row: 4/12.00 for a 12.00 item.
            omaggio.ScontoMerce = "M";
            var scontrino = Scontrino("V", acconto, caparra, scontata, omaggio);
            scontrino.TotaleDocumento = 10m;

            Rt.RegistratoreCassaRT(scontrino);

            Assert.Equal(new[]
            {
                ">////",
                "3/S/Acconto su reparto 1//1/0.00/1////", "3/V/Camera 12//1.00/50.00/1////",
                "3/S/Acconto su reparto 3//1/0.00/3////", "3/V/Caparra//1/20.00/3////",
                "3/S/Cena//2.00/30.00/2////", "4/10.00///0/0/0/", "4/3.00///0/0/1/",
                "3/S/Vino//1.00/12.00/1////", "4/12.00///0/0/1/",
                "5/1/0///////",
            }, RigheScontrino());
            // The ACCONTO prefix is stripped from the caller's row object itself, not only from
            // the line sent.
            Assert.Equal("Camera 12", acconto.DescrizioneRigo);
        }

        [Fact]
        public void PagamentiNonInContanti_RigheDiPagamentoEDettaglio()
        {
            var scontrino = Scontrino("V", Riga("Camera", 1, 100m, 2));
            // The trailing space of the fiscal code is trimmed in the I/ line.
            scontrino.CodiceFiscale = "RSSMRA80A01H501U ";
            scontrino.CodiceLotteria = "ABCDEFGH";
            scontrino.ScontoCassa = 1.5m;
            scontrino.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso>
            {
                new RegistratoreCassaIncasso { TipoIncasso = 1, ImportoIncasso = 48.5m, DescrizioneIncasso = "Contanti" },
                new RegistratoreCassaIncasso { TipoIncasso = 4, ImportoIncasso = 50m, DescrizioneIncasso = "Carta di credito circuito internazionale" },
            };

            Rt.RegistratoreCassaRT(scontrino);

            // Payments: cash discount 1.5 + cash 48.5 + card 50 = 100. The card (type 4) is sent
            // as code 2, with its description split after 20 characters, and the detail lines
            // print amounts with the it-IT comma.
            Assert.Equal(new[]
            {
                ">////", "3/S/Camera//1.00/100.00/2////",
                "I/RSSMRA80A01H501U/0/0", "I/ABCDEFGH/0", "}/",
                "5/11/1.5/Sconto cassa///",
                "5/1/48.5/Contanti///", "5/2/50/Carta di credito cir//cuito internazionale/",
                "7/1/1/  DETTAGLIO FORME DI PAGAMENTO", "7/1/1/Contanti 48,50/", "7/1/1/Carta di credito circuito internazionale 50,00/", "7/1/6//",
            }, RigheScontrino());
        }

        [Fact]
        public void DescrizioniRipulitePrimaDellInvio()
        {
            // The expected text shows quotes turned into apostrophes, the word Totale dropped, the
            // '|' that joins the argument lines removed, € written as E and Menu lowercased; the
            // row object itself is changed.
            var riga = Riga("Menu \"Totale\" 2|3 €", 1, 5m, 1);

            Rt.RegistratoreCassaRT(Scontrino("V", riga));

            Assert.Equal("menu ' ' 23 E", riga.DescrizioneRigo);
            Assert.Equal("3/S/menu ' ' 23 E//1.00/5.00/1////", RigheScontrino()[1]);
        }

        /// <summary>
        /// Cash rounding to 0.05: 50 - 1.03 = 48.97 rounds to 48.95, a difference of 0.02; 50 -
        /// 1.02 = 48.98 rounds to 49.00, a difference of -0.02.
        /// </summary>
        [Theory]
        [InlineData("1.03", "0.02")]
        [InlineData("1.02", "-0.02")]
        public void Arrotondamento_PagandoSoloInContanti(string scontoCassa, string atteso)
        {
            var scontrino = Scontrino("V", Riga("Spesa", 1, 50m, 1));
            scontrino.ScontoCassa = decimal.Parse(scontoCassa, CultureInfo.InvariantCulture);
            scontrino.swArrotondamento = true;

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            Assert.Equal(decimal.Parse(atteso, CultureInfo.InvariantCulture), risposta.Arrotondamento);
        }

        [Fact]
        public void Arrotondamento_NonConUnPagamentoConCarta()
        {
            var scontrino = Scontrino("V", Riga("Spesa", 1, 50m, 1));
            scontrino.ScontoCassa = 1.03m;
            scontrino.swArrotondamento = true;
            // The same 48.97 as above, but a card payment (type 4) leaves the rounding null.
            scontrino.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso> { new RegistratoreCassaIncasso { TipoIncasso = 4, ImportoIncasso = 48.97m, DescrizioneIncasso = "Carta" } };

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            Assert.Null(risposta.Arrotondamento);
        }

        [Fact]
        public void LetturaDelRegistratore_LeggeModelloMatricolaEUltimaChiusura()
        {
            // Reading answer: the model padded to 32 characters, the serial, date and time as
            // ddMMyyHHmmss (150622233010 is 15 June 2022 23:30:10), and closure 0042, read as 42.
            Risponde("RT : " + "MODELLO PROVA".PadRight(32) + "-" + Matricola + "-150622233010-0042");

            RispostaRT risposta = Rt.RegistratoreCassaRT(Scontrino("RT"));

            // A reading is a single call with no FC step, and Modello keeps its padding.
            Assert.Equal(new[] { "RT" }, RigheScontrino());
            Assert.Single(Argomenti());
            Assert.Equal("MODELLO PROVA".PadRight(32), risposta.Modello);
            Assert.Equal(Matricola, risposta.Matricola);
            Assert.Equal(new DateTime(2022, 6, 15, 23, 30, 10), risposta.DataUltimaChiusura);
            Assert.Equal(42, risposta.NumeroUltimaChiusura);
        }

        [Fact]
        public void ErroreDelRegistratore_TornaAlChiamante()
        {
            Risponde("Errore - Carta esaurita");

            RispostaRT risposta = Rt.RegistratoreCassaRT(Scontrino("V", Riga("Caffe", 1, 1m, 1)));

            // The register's error text comes back unchanged, and no receipt number is set.
            Assert.Equal("Errore - Carta esaurita", risposta.Risposta);
            Assert.Null(risposta.NrScontrino);
        }

        [Fact]
        public void LotteriaSenzaPagamentoConCarta_RifiutataSenzaChiamareIlRegistratore()
        {
            var scontrino = Scontrino("V", Riga("Caffe", 1, 1m, 1));
            scontrino.CodiceLotteria = "ABCDEFGH";
            scontrino.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso> { new RegistratoreCassaIncasso { TipoIncasso = 1, ImportoIncasso = 1m, DescrizioneIncasso = "Contanti" } };

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            // A lottery code paid only in cash is refused before the register is called, and so is
            // a negative total in the next test.
            Assert.Equal("Errore - Presenza di codice LOTTERIA e pagamento errato", risposta.Risposta);
            Assert.Empty(Argomenti());
        }

        [Fact]
        public void TotaleNegativo_RifiutatoSenzaChiamareIlRegistratore()
        {
            var scontrino = Scontrino("V", Riga("Reso", 1, -5m, 1));

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            Assert.Equal("Errore - Totale documento negativo", risposta.Risposta);
            Assert.Empty(Argomenti());
        }
    }
}
