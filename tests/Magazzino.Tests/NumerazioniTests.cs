using System.Reflection;
using System.Runtime.CompilerServices;
using Numerazioni.Model;
using Numerazioni.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The numbering counters (216): the fields that a counter's type makes mandatory, which gate
    /// its save and its deletion, and the company and year filters of the list. The constructor
    /// reads the database, so the model is made without it.
    /// </summary>
    public class NumerazioniTests
    {
        private static NumerazioniVVM Modello() =>
            (NumerazioniVVM)RuntimeHelpers.GetUninitializedObject(typeof(NumerazioniVVM));

        private static bool Chiama(NumerazioniVVM model, string metodo, params object[] argomenti) =>
            (bool)typeof(NumerazioniVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);

        [Fact]
        public void Il_tipo_rende_obbligatori_anno_e_codici_prima_di_salvare()
        {
            var model = Modello();
            model.ItemCorrente = new Numerazioni.Model.Numerazioni
            {
                Tipo = new Tipinumerazioni { Codice = "DOCMAG", RichiestaAnno = true, RichiestaCodiceAlf = true }
            };

            Assert.Equal("Campo obbligatorio", model.ItemCorrente["Anno"]);
            Assert.False(Chiama(model, "AbilitaAggiornaCommand"));
            model.ItemCorrente.Anno = 2024;
            Assert.Null(model.ItemCorrente["Anno"]);
            Assert.True(Chiama(model, "AbilitaAggiornaCommand"));
            Assert.Equal("Campo obbligatorio", model.ItemCorrente["CodiceAlf"]);
            // A field the type does not ask for may stay empty.
            Assert.Null(model.ItemCorrente["CodiceNum"]);

            // A counter not yet saved has nothing to delete.
            Assert.False(Chiama(model, "AbilitaCancellaCommand"));
            model.ItemCorrente.Id = 7;
            Assert.True(Chiama(model, "AbilitaCancellaCommand"));
        }

        [Fact]
        public void I_filtri_valgono_solo_per_i_campi_che_il_tipo_chiede()
        {
            var model = Modello();
            model.AziendaFiltro = 3;
            model.AnnoFiltro = 2024;
            var riga = new Numerazioni.Model.Numerazioni { Azienda = 3, Anno = 2023 };

            model.TipinumerazioniCorrente = new Tipinumerazioni { RichiestaAzienda = true };
            Assert.True(Chiama(model, "ListaNumerazioniFiltroDati", riga));
            model.TipinumerazioniCorrente.RichiestaAnno = true;
            Assert.False(Chiama(model, "ListaNumerazioniFiltroDati", riga));
            model.AnnoFiltro = null;
            Assert.True(Chiama(model, "ListaNumerazioniFiltroDati", riga));
            model.AziendaFiltro = 4;
            Assert.False(Chiama(model, "ListaNumerazioniFiltroDati", riga));
        }
    }
}
