using System.Collections.ObjectModel;
using Venditabanco.Model;

namespace Magazzino.Tests
{
    /// <summary>
    /// The counter sales' cash closing (192): the closing record works out the balances, the cash
    /// fund expected in the drawer from the takings and the till movements, the value of the notes
    /// and coins counted in the breakdown (Distinta) and the gap between the two. The view model
    /// and the provider need the screen and the database; these figures are the closing's own.
    /// </summary>
    public class VenditabancoTests
    {
        private static Venditabancomovimenti Movimento(string tipo, int pagamento, decimal importo) =>
            new Venditabancomovimenti { TipoMovimento = tipo, PagamentoRegistratoreCassa = pagamento, Importo = importo };

        private static Venditabancochiusure Chiusura()
        {
            var chiusura = new Venditabancochiusure { AperturaContanti = 100m, AperturaPE = 10m };
            chiusura.ListaIncassi = new ObservableCollection<ChiusuraIncassi>
            {
                new ChiusuraIncassi { CodiceIncasso = 1, Incasso = 50m },
                new ChiusuraIncassi { CodiceIncasso = 2, Incasso = 7m },
                new ChiusuraIncassi { CodiceIncasso = 4, Incasso = 30m }
            };
            chiusura.ElencoMovimenti = new ObservableCollection<Venditabancomovimenti>
            {
                Movimento("P", 1, 20m), Movimento("V", 1, 5m), Movimento("I", 1, 99m),
                Movimento("P", 4, 10m), Movimento("V", 4, 3m)
            };
            return chiusura;
        }

        [Fact]
        public void Distinta_conta_banconote_e_monete_e_da_la_differenza_dal_fondo_cassa()
        {
            var chiusura = Chiusura();
            chiusura.Euro50 = 2;
            chiusura.Euro20 = 1;
            chiusura.Euro5 = 1;
            chiusura.Cent10 = 3;
            chiusura.Cent2 = 1;
            // Cash fund: opening 100 + cash takings 50 - withdrawal 20 + deposit 5.
            Assert.Equal(135m, chiusura.FondoCassaContanti);
            Assert.Equal(0.32m, chiusura.ValoreCent10 + chiusura.ValoreCent2);
            Assert.Equal(125.32m, chiusura.TotaleDistinta);
            Assert.Equal(9.68m, chiusura.Differenza);
        }

        [Fact]
        public void Fondo_e_saldi_separano_contanti_e_pagamenti_elettronici()
        {
            var chiusura = Chiusura();
            // Only code 4 takings and movements paid by code 4 reach the electronic fund.
            Assert.Equal(33m, chiusura.FondoCassaPE);
            chiusura.TotaleIncassiContanti = 57m;
            chiusura.VersamentiContanti = 5m;
            chiusura.PrelieviContanti = 20m;
            chiusura.TotaleIncassiPE = 30m;
            chiusura.PrelieviPE = 10m;
            Assert.Equal(142m, chiusura.SaldoCassaContanti);
            Assert.Equal(30m, chiusura.SaldoCassaPE);
        }

        [Fact]
        public void Senza_incassi_non_c_e_fondo_e_un_conteggio_azzerato_esce_dal_totale()
        {
            var chiusura = new Venditabancochiusure { AperturaContanti = 100m, Euro10 = 3, Euro1 = 4 };
            Assert.Equal(34m, chiusura.TotaleDistinta);
            Assert.Null(chiusura.FondoCassaContanti);
            Assert.Null(chiusura.Differenza);
            chiusura.Euro10 = null;
            Assert.Null(chiusura.ValoreEuro10);
            Assert.Equal(4m, chiusura.TotaleDistinta);
        }

        [Fact]
        public void Movimento_di_cassa_senza_importo_ne_incasso_non_e_valido()
        {
            var movimento = new Venditabancomovimenti { DataMovimento = DateTime.Today, NumeroMovimento = 1, IdTipoIncasso = 2, Utente = "OP" };
            Assert.Equal("Campo obbligatorio", movimento["Importo"]);
            Assert.False(movimento.IsValid);
            movimento.Importo = -5m;
            Assert.Null(movimento["Importo"]);
            Assert.True(movimento.IsValid);
            movimento.IdTipoIncasso = 0;
            Assert.Equal("Campo obbligatorio", movimento["IdTipoIncasso"]);
        }
    }
}
