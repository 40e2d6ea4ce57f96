/*
 * Tests the save gates of the accounting-template view model without running its constructor. Vvm
 * builds a bare instance and fills only the template list, the current template and the account
 * rows that the gates read. Abilita calls a private parameterless bool method by name through
 * reflection. Each test changes one field at a time, then checks the column's error message and
 * the gate together.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Modellicontabili.VVModel;
using Conto = Modellicontabili.Model.Modellicontabiliconti;
using Iva = Modellicontabili.Model.Modellicontabiliiva;
using Modello = Modellicontabili.Model.Modellicontabili;

namespace Contabilita.Tests
{
    /// <summary>
    /// The accounting templates (ModellicontabiliVVM): the save gates of the template, of its account
    /// rows and of its VAT codes, and the row-type check. The view model's constructor reads the
    /// database, so it is skipped and the gates are reached by name.
    /// </summary>
    public class ModellicontabiliTests
    {
        private static ModellicontabiliVVM Vvm()
        {
            // GetUninitializedObject skips every constructor and field initializer, so only the
            // properties set here hold values; everything else stays null or default.
            var model = (ModellicontabiliVVM)RuntimeHelpers.GetUninitializedObject(typeof(ModellicontabiliVVM));
            // Template VEN with Id 1 is what makes code "VEN" a duplicate for the current
            // template, whose Id is 2.
            model.ElencoModelli = new ObservableCollection<Modello> { new Modello { Id = 1, Codice = "VEN", Descrizione = "Vendite" } };
            // VAT code "22" is already in the current template's list, so a new VAT row with code
            // 22 clashes with it.
            model.ItemCorrente = new Modello { Id = 2, Codice = "ACQ", Descrizione = "Acquisti", ListaIva = new ObservableCollection<Iva> { new Iva { Id = 5, IdModellicontabili = 2, CodiceIva = "22" } } };
            // The existing row (Id 9, PA, row 1) is what a new PA row numbered 1 collides with.
            model.ListaConti = new ObservableCollection<Conto> { new Conto { Id = 9, IdModellocontabili = 2, TipoRigo = "PA", Rigo = 1, Segno = "A", TipoConto = "F" } };
            return model;
        }

        private static bool Abilita(ModellicontabiliVVM model, string metodo)
        {
            // A wrong or renamed method name makes GetMethod return null, and Invoke then throws,
            // so the test fails rather than passing silently.
            return (bool)typeof(ModellicontabiliVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        [Fact]
        public void IlModelloSiSalvaConCodiceEDescrizioneEUnCodiceNuovo()
        {
            var model = Vvm();
            // Vvm never sets these two values, so the test expects "ML" and "+" as the defaults of
            // a new template.
            Assert.Equal(("ML", "+"), (model.ItemCorrente.TipoModello, model.ItemCorrente.AggiornamentoPco));
            Assert.Null(model.ItemCorrente["Codice"]);
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));
            Assert.False(model.ModdelloDuplicato());

            model.ItemCorrente.Descrizione = null;
            Assert.Equal("Campo obbligatorio", model.ItemCorrente["Descrizione"]);
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));

            model.ItemCorrente.Descrizione = "Acquisti";
            model.ItemCorrente.Codice = "VEN";
            // The duplicate check also blanks Codice, which the next line confirms, so the gate
            // then fails on the empty code.
            Assert.True(model.ModdelloDuplicato());
            Assert.Equal(string.Empty, model.ItemCorrente.Codice);
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
        }

        [Fact]
        public void LaRigaContoSiSalvaSeCompletaENonRipetuta()
        {
            var model = Vvm();
            model.ModelloContabileConti = new Conto();
            Assert.Equal("Campo obbligatorio", model.ModelloContabileConti["Rigo"]);
            Assert.False(Abilita(model, "AbilitaAggiornaContiCommand"));

            model.ModelloContabileConti = new Conto { IdModellocontabili = 2, TipoRigo = "PA", Rigo = 1, Segno = "D", TipoConto = "C" };
            Assert.Null(model.ModelloContabileConti["Rigo"]);
            Assert.Equal("Cliente", model.ModelloContabileConti.DescrizioneTipo);
            // Every field is valid, but PA row 1 already exists under Id 9, so this new row with
            // Id 0 is refused.
            Assert.False(Abilita(model, "AbilitaAggiornaContiCommand"));

            model.ModelloContabileConti.Rigo = 2;
            Assert.True(Abilita(model, "AbilitaAggiornaContiCommand"));
            // With the same Id 9 the row is the existing one being edited, so keeping row 1 is
            // allowed.
            model.ModelloContabileConti.Id = 9;
            model.ModelloContabileConti.Rigo = 1;
            Assert.True(Abilita(model, "AbilitaAggiornaContiCommand"));
        }

        [Fact]
        public void IlCodiceIvaSiSalvaSeIndicatoENonRipetuto()
        {
            var model = Vvm();
            model.ModelloContabileIVA = new Iva { IdModellicontabili = 2 };
            Assert.Equal("Campo obbligatorio", model.ModelloContabileIVA["CodiceIva"]);
            Assert.False(Abilita(model, "AbilitaAggiornaIvaCommand"));

            model.ModelloContabileIVA.CodiceIva = "22";
            Assert.True(model.IvaDuplicato());
            Assert.False(Abilita(model, "AbilitaAggiornaIvaCommand"));

            model.ModelloContabileIVA.CodiceIva = "10";
            Assert.True(Abilita(model, "AbilitaAggiornaIvaCommand"));
        }

        [Theory]
        [InlineData("PA", false)]
        [InlineData("CA", true)]
        [InlineData("CP", true)]
        public void UnTipoRigoStaUnaVoltaTranneCP(string tiporigo, bool ammesso)
        {
            var model = Vvm();
            // A CP row is added so every case meets an existing row of its type. PA is refused
            // because it already exists, CA passes because it is absent, and CP passes even though
            // it repeats.
            model.ListaConti.Add(new Conto { Id = 10, TipoRigo = "CP", Rigo = 1 });
            model.ModelloContabileConti = new Conto { TipoRigo = tiporigo };
            Assert.Equal(ammesso, Abilita(model, "ctrTiporigo"));
        }
    }
}
