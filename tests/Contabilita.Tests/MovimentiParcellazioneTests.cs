using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows;
using LibreriaPaghe.Model;
using MovimentiParcellazione.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// Professional fee entries (310): when an entry may be saved or deleted. The view model's
    /// constructor reads the database, so it is made without it, and without its provider: a step
    /// that reached the database would fail.
    /// </summary>
    public class MovimentiParcellazioneTests
    {
        private static MovimentiParcellazioneVVM Modello(Movimentiparcellazione movimento)
        {
            var model = (MovimentiParcellazioneVVM)RuntimeHelpers.GetUninitializedObject(typeof(MovimentiParcellazioneVVM));
            model.MovimentoCorrente = movimento;
            return model;
        }

        [Fact]
        public void UnMovimentoSiSalvaSoloConICampiObbligatoriEIlTotaleEQuantitaPerValore()
        {
            var movimento = new Movimentiparcellazione { IdAzienda = 1, IdCliente = 2, IdServizio = 3, Quantita = 3, Valore = 12.50m, Data = new DateTime(2025, 3, 31) };
            var model = Modello(movimento);
            IDataErrorInfo errori = movimento;

            Assert.Null(errori["Quantita"]);
            Assert.True(model.CanAggiornaMovimento());
            Assert.Equal(37.50m, movimento.Totale);

            // A missing field blocks the save whichever field the view asks about; only that
            // field gets the message.
            movimento.Quantita = 0;
            Assert.Null(errori["Data"]);
            Assert.False(model.CanAggiornaMovimento());
            Assert.Equal("Campo obbligatorio", errori["Quantita"]);

            movimento.Quantita = 1;
            movimento.Data = DateTime.MinValue;
            Assert.Equal("Campo obbligatorio", errori["Data"]);
            Assert.False(model.CanAggiornaMovimento());

            movimento.Data = new DateTime(2025, 3, 31);
            movimento.Valore = null;
            Assert.Null(errori["IdCliente"]);
            Assert.Null(movimento.Totale);
        }

        [Fact]
        public void UnMovimentoGiaInParcellaNonSiCancellaEUnoNuovoNonHaNullaDaCancellare()
        {
            var model = Modello(new Movimentiparcellazione { Id = 5, IdParcella = 9 });
            Assert.True(model.CanCancellaMovimento());
            lock (MessageBox.Shown)
            {
                model.CancellaMovimento();
                Assert.Contains("Impossibile cancellare il movimento poichè risulta già inserito in una parcella", MessageBox.Shown);
            }

            Assert.False(Modello(new Movimentiparcellazione { Id = 0 }).CanCancellaMovimento());
            Assert.False(Modello(null).CanCancellaMovimento());
            Assert.False(Modello(null).CanAggiornaMovimento());
        }
    }
}
