/*
 * Checks the cash-register view model's reference to the receipt being voided or refunded, and the
 * refund receipt it builds from the refund rows. Every test starts from Modello, which fills by
 * hand the fields these methods read. Rows are added with NuovoRigoStorno and edited through
 * StornoCorrente.
 */
using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using RegistratoreCassa.Model;
using RegistratoreCassa.VVModel;

namespace Sistema.Tests
{
    public class RegistratoreCassaTests
    {
        private static RegistratoreCassaVVM Modello()
        {
            // GetUninitializedObject runs no constructor and no field initializer, so only the
            // members set below hold values.
            var m = (RegistratoreCassaVVM)RuntimeHelpers.GetUninitializedObject(typeof(RegistratoreCassaVVM));
            m.Stampantiruoli = new Stampantiruoli { RTTipo = "CUSRT", RTMatricola = "99MEX012345", RTPorta = "9100", RTIndirizzoIP = "127.0.0.1" };
            m.ListaStorno = new ObservableCollection<MovimentiStorno>();
            m.DataDocumento = new DateTime(2022, 6, 10);
            m.NumeroChiusura = 12;
            m.NumeroScontrino = 34;
            return m;
        }

        [Fact]
        public void AnnulloRiferimentoNelFormatoCheLaLibreriaLegge()
        {
            var m = Modello();
            // Closure 12 and receipt 34 become four digits each, then come the date as dd/MM/yyyy
            // and the serial: 0012 + 0034 + date + 99MEX012345.
            Assert.Equal("0012003410/06/202299MEX012345", m.RiferimentoScontrino());
            m.CodiceLotteria = "ABCD1234";
            m.Stampantiruoli.RTMatricola = "AB";
            // With a lottery code, the serial is padded with blanks to eleven characters (the
            // length of 99MEX012345) before the code.
            Assert.Equal("0012003410/06/2022AB         ABCD1234", m.RiferimentoScontrino());
        }

        [Fact]
        public void StornoRighePagateInContantiSulloScontrinoDiRiferimento()
        {
            var m = Modello();
            m.NuovoRigoStorno();
            m.StornoCorrente.Descrizione = "Pranzo";
            m.StornoCorrente.Importo = 12.50m;
            m.NuovoRigoStorno();
            m.StornoCorrente.Descrizione = "Caffe";
            m.StornoCorrente.Importo = 1.20m;
            var s = m.CreaStorno();
            Assert.Equal("RS", s.TipoMovimento);
            // 12.50 + 1.20 = 13.70, which is also the single cash amount paid.
            Assert.Equal(13.70m, s.TotaleDocumento);
            Assert.Equal(13.70m, s.ListaIncassi.Single().ImportoIncasso);
            Assert.Equal(2, s.ListaArticoli.Count);
            Assert.Equal((12, 34, 9100), (s.ChiusuraScontrino, s.NumeroScontrino, s.PortaIndirizzoIP));
        }

        [Fact]
        public void CancellaStornoRinumeraERigheVuoteCadono()
        {
            var m = Modello();
            m.NuovoRigoStorno();
            m.StornoCorrente.Descrizione = "A";
            m.NuovoRigoStorno();
            m.NuovoRigoStorno();
            m.StornoCorrente.Descrizione = "C";
            // The middle row has no description and is dropped on save.
            m.SalvaStorno();
            Assert.Equal(new[] { "A", "C" }, m.ListaStorno.Select(x => x.Descrizione));
            m.ModificaStorno(m.ListaStorno[0]);
            m.CancellaStorno();
            // After row A is deleted, the remaining row C is numbered 1.
            Assert.Equal(1, m.ListaStorno.Single().Rigo);
        }
    }
}
