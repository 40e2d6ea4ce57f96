using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using ControlloPrimaNota.VVModel;
using LibreriaContabilita.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// The journal check (ControlloPrimaNotaVVM.Controlli) recomputes each entry's VAT totals with
    /// CalcoloTotaliIvaPN before comparing them with the accounts. The view model's constructor reads
    /// the database, so it is skipped and only the VAT codes the rule reads are set.
    /// </summary>
    public class ControlloPrimaNotaTests
    {
        private static ControlloPrimaNotaVVM Controllo()
        {
            var model = (ControlloPrimaNotaVVM)RuntimeHelpers.GetUninitializedObject(typeof(ControlloPrimaNotaVVM));
            model.ListaCodiciIva = new ObservableCollection<Codiciiva>
            {
                new Codiciiva { Codice = "22" },
                new Codiciiva { Codice = "RC", AutofatturaReverseCharge = true }
            };
            return model;
        }

        private static Primanota Registrazione(decimal? totale, params Primanotaiva[] righe)
        {
            return new Primanota { TotaleRegistrazione = totale, ListaIva = new ObservableCollection<Primanotaiva>(righe) };
        }

        [Fact]
        public void TotaliIvaESbilancioDiUnaFatturaOrdinaria()
        {
            var pn = Registrazione(1800,
                new Primanotaiva { CodiceIva = "22", Imponibile = 1000, Imposta = 220 },
                new Primanotaiva { CodiceIva = "22", Imponibile = 500, Imposta = 110 },
                new Primanotaiva { Imponibile = 50 });

            Controllo().CalcoloTotaliIvaPN(pn, new Sezionaliiva(), new Causalicontabili());

            Assert.Equal(1500, pn.TotaleImponibile);
            Assert.Equal(330, pn.TotaleImposta);
            Assert.Equal(0, pn.ImportoReverseCee);
            Assert.Equal(1800, pn.TotaleRegistrazione);
            Assert.Equal(-30, pn.SbilancioIva);
        }

        [Fact]
        public void ReverseChargeEAcquistiIntraTolgonoLImpostaDetraibileDalTotale()
        {
            var model = Controllo();
            var causale = new Causalicontabili { swReverseCharge = true, SezionaleIVACEE = 1 };
            var pn = Registrazione(999,
                new Primanotaiva { CodiceIva = "RC", Imponibile = 1000, Imposta = 220, IndetraibilitaIva = 50 },
                new Primanotaiva { CodiceIva = "22", Imponibile = 100, Imposta = 22 });

            // Only the self-invoiced code counts, less its non-deductible half; the total is derived.
            model.CalcoloTotaliIvaPN(pn, new Sezionaliiva(), causale);
            Assert.Equal(110, pn.ImportoReverseCee);
            Assert.Equal(1232, pn.TotaleRegistrazione);
            Assert.Equal(0, pn.SbilancioIva);

            // An EU purchase section counts every code.
            model.CalcoloTotaliIvaPN(pn, new Sezionaliiva { swIntraAcquisti = true }, new Causalicontabili { SezionaleIVACEE = 1 });
            Assert.Equal(132, pn.ImportoReverseCee);
            Assert.Equal(1210, pn.TotaleRegistrazione);
        }
    }
}
