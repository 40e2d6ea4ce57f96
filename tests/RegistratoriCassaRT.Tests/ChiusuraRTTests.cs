using System.Reflection;
using RegistratoreRT;
using Chiusura = ChiusuraRT.Program;

namespace RegistratoriCassaRT.Tests
{
    /// <summary>242: the closing of one register, and its rules, without the company database.</summary>
    public class ChiusuraRTTests
    {
        private const string Matricola = "99MEY123456";

        private static void Prepara()
        {
            // The close writes its log through this static writer, so it has to exist before the
            // call.
            Chiusura.SwLogRt = new StreamWriter(Path.Combine(Programma.NuovaCartella(), "logrt.txt"));
            Chiusura.Risposta = string.Empty;
        }

        /// <summary>
        /// Clears the shared reply, runs a private static method and returns what it left in
        /// Risposta.
        /// </summary>
        private static string Privato(string nome, params object[] argomenti)
        {
            Chiusura.Risposta = string.Empty;
            typeof(Chiusura).GetMethod(nome, BindingFlags.NonPublic | BindingFlags.Static).Invoke(null, argomenti);
            return Chiusura.Risposta;
        }

        [Theory]
        [InlineData("CWSRT")]
        [InlineData("EPSRT")]
        [InlineData("HWSRT")]
        public void ChiusuraDiUnRegistratore_FaLaChiusuraGiornaliera(string tipo)
        {
            using var rt = new RegistratoreStandIn(Matricola, ultimaChiusura: 5);
            Prepara();
            // The working directory is saved and restored in finally so later tests start from the
            // same folder.
            string cartella = Environment.CurrentDirectory;
            try
            {
                Chiusura.ChiusuraRT(new Chiusura.RegistratoreCassa { TipoRegistratore = tipo, Descrizione = "Cassa 1", IndirizzoIP = rt.Indirizzo, Matricola = Matricola });
            }
            finally
            {
                Environment.CurrentDirectory = cartella;
                Chiusura.SwLogRt.Close();
            }

            Assert.Equal(string.Empty, Chiusura.Risposta);
            Assert.Equal(6, rt.UltimaChiusura);
        }

        [Fact]
        public void Custom_CredenzialiRifiutate_ErroreDelRegistratore()
        {
            using var rt = new RegistratoreStandIn(Matricola);
            Prepara();

            Chiusura.EseguiWSCustom(new Chiusura.RegistratoreCassa { TipoRegistratore = "CWSRT", IndirizzoIP = rt.Indirizzo, Matricola = "11MEY000000" });

            Assert.StartsWith("Errore - ", Chiusura.Risposta);
            Assert.Contains("401", Chiusura.Risposta);
            // Refused credentials leave the closing counter at 0.
            Assert.Equal(0, rt.UltimaChiusura);
        }

        [Fact]
        public void RegistratoreIrraggiungibile_ErroreRiportato()
        {
            Prepara();

            Chiusura.EseguiWSCustom(new Chiusura.RegistratoreCassa { TipoRegistratore = "CWSRT", IndirizzoIP = Programma.IndirizzoChiuso(), Matricola = Matricola });

            Assert.StartsWith("Errore - ", Chiusura.Risposta);
        }

        [Theory]
        [InlineData("X", "03", "Errore - WS - RT offline,03")]
        [InlineData(" testo del registratore ", "99", "Errore - WS - testo del registratore,99")]
        [InlineData("X", "05", "Errore - WS - Non usato,05")]
        public void Epson_DescrizioneDelCodiceDiStato(string codice, string stato, string attesa)
        {
            // With code "X" the status maps to a known description; otherwise the register's text
            // is used, trimmed; either way a comma and the status follow.
            Assert.Equal(attesa, Privato("ImpostaErroreEpson", "Errore - WS - ", codice, stato));
        }

        [Theory]
        [InlineData("0A", "Errore - x/7////// - The Clerk’s index number doesn’t exist")]
        [InlineData("0a", "Errore - x/7////// - ")]
        public void HydraWS_DescrizioneDelCodiceEsadecimale(string codice, string attesa)
        {
            // The hex lookup is case-sensitive: "0A" has a description, while "0a" leaves it
            // empty.
            Assert.Equal(attesa, Privato("ImpostaErroreWsHydra", codice, "x/7//////"));
        }
    }
}
