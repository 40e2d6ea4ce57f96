/*
 * Runs the whole program once per case against a local register that answers Hydra web calls, then
 * checks its one output line and the register's receipt counter.
 */
using RegistratoreRT;

namespace RegistratoriCassaRT.Tests
{
    /// <summary>138 against the stand-in register, Hydra web interface (HWSRT): each payload is
    /// one GET, and the reply fields are read at their places.</summary>
    public class HydraWSTests
    {
        private const string Matricola = "99MTN123456";

        [Fact]
        public void Vendita_MatricolaDalRegistratoreNumeroEChiusuraDallUltimoDocumento()
        {
            using var rt = new RegistratoreStandIn(Matricola, ultimaChiusura: 41);

            // The header's serial is empty here, so the serial in the reply must come from the
            // register. The first payload opens the receipt before the item and the payment are
            // sent.
            string argomento = Programma.Testata("HWSRT", "V", rt.Indirizzo, "") + "|>////|3/S/CAFFE//1/1.00/1////|5/1/0///////";
            string risposta = Programma.Esegui(Programma.NuovaCartella(), argomento);

            // 0042 is the last closure, 41, plus one; 0001 is the receipt number the register has
            // counted.
            Assert.Equal("Scontrino n. : 0001-0042-" + Matricola, risposta);
            Assert.Equal(1, rt.UltimoScontrino);
        }

        [Fact]
        public void DatiRT_ModelloVersioneMatricolaDataENumeroUltimaChiusura()
        {
            using var rt = new RegistratoreStandIn(Matricola, ultimaChiusura: 6);
            string cartella = Programma.NuovaCartella();
            Programma.Esegui(cartella, Programma.Testata("HWSRT", "CG", rt.Indirizzo, Matricola) + "|x/7//////");
            // The date is read only after the first run has sent x/7.
            string data = rt.DataUltimaChiusura.Value.ToString("ddMMyyHHmmss");

            string risposta = Programma.Esegui(cartella, Programma.Testata("HWSRT", "RT", rt.Indirizzo, Matricola));

            // The model name is padded to 32 characters. The closure number reads 0007 after the
            // x/7 payload, not the 6 the register started with.
            Assert.Equal("RT : " + "Hydra - 3.02".PadRight(32) + "-" + Matricola + "-" + data + "-0007", risposta);
        }

        [Fact]
        public void ComandoRifiutato_SiFermaAlPrimoErrore()
        {
            using var rt = new RegistratoreStandIn(Matricola);

            // Unlike the sale, no > payload comes before the item, so no receipt is opened.
            string argomento = Programma.Testata("HWSRT", "V", rt.Indirizzo, Matricola) + "|3/S/CAFFE//1/1.00/1////|5/1/0///////";
            string risposta = Programma.Esegui(Programma.NuovaCartella(), argomento);

            // No receipt open: the item is refused and the payment is never sent.
            Assert.Equal("Errore - 3/S/CAFFE//1/1.00/1//// : 14/", risposta);
            Assert.Equal(0, rt.UltimoScontrino);
        }
    }
}
