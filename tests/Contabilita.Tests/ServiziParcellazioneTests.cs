/*
 * Exercises the fee-service edit state on a view model built without its constructor. The private
 * studiocorrente field and IdUnitaMisura are set by hand. NuovoServizio builds ServizioCorrente
 * from them, and the public Abilita predicates are read after each change. A second test copies a
 * service onto the database row type through GestioneDB.CopiaProprieta.
 */
using System.Runtime.CompilerServices;
using Libreria;
using ServiziParcellazione.Model;
using ServiziParcellazione.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// A new fee service belongs to the office's company with the default unit; it is saved only with
    /// unit, VAT code, description and type, deleted only once it has an Id, and written as an article.
    /// </summary>
    public class ServiziParcellazioneTests
    {
        [Fact]
        public void IlNuovoServizioSiSalvaSoloCompletoESiCancellaSoloSeEsiste()
        {
            var model = (ServiziParcellazioneVVM)RuntimeHelpers.GetUninitializedObject(typeof(ServiziParcellazioneVVM));
            model.IdUnitaMisura = 7;
            // studiocorrente is private, so reflection writes it; its IdAzienda 12 is expected as
            // the new service's IdAziende.
            typeof(ServiziParcellazioneVVM).GetField("studiocorrente", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance)
                .SetValue(model, new Studio { Id = 3, IdAzienda = 12 });

            Assert.True(model.AbilitaNuovoServizio());
            model.NuovoServizio();
            // While a new service is open, another cannot be started.
            Assert.False(model.AbilitaNuovoServizio());
            Assert.Equal(((short)12, 7), (model.ServizioCorrente.IdAziende, model.ServizioCorrente.IdUnitaMisura));

            model.ServizioCorrente.Descrizione = "Tenuta contabilità";
            model.ServizioCorrente.CodiceIva = "22";
            // TipoServizioParcellazione is still missing, so saving stays disabled.
            Assert.False(model.AbilitaAggiornaServizio());
            model.ServizioCorrente.TipoServizioParcellazione = "O";
            Assert.True(model.AbilitaAggiornaServizio());
            model.ServizioCorrente.IdUnitaMisura = 0;
            // A unit of 0 counts as no unit.
            Assert.False(model.AbilitaAggiornaServizio());

            // The new service has no Id yet.
            Assert.False(model.AbilitaCancellaServizio());
            model.ServizioCorrente.Id = 40;
            Assert.True(model.AbilitaCancellaServizio());
            model.swModifica = false;
            // With swModifica false, deletion is refused even with an Id.
            Assert.False(model.AbilitaCancellaServizio());
        }

        [Fact]
        public void IlServizioSiScriveComeArticolo()
        {
            var servizio = new Articoli { IdAziende = 12, Codice = "ONO", Descrizione = "Onorario", IdUnitaMisura = 7, CodiceIva = "22", PrezzoVendita = 150.5m, TipoServizioParcellazione = "O" };
            // The expected tuple's casts show the row type's fields: IdAziende is a short, and
            // IdUnitaMisura and PrezzoVendita are nullable.
            var riga = GestioneDB.CopiaProprieta(servizio, new Libreria.Model.articoli());

            Assert.Equal(((short)12, "ONO", (int?)7, "22", (decimal?)150.5m, "O"), (riga.IdAziende, riga.Codice, riga.IdUnitaMisura, riga.CodiceIva, riga.PrezzoVendita, riga.TipoServizioParcellazione));
        }
    }
}
