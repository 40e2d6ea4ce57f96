using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using ScontiFornitore.Model;
using ScontiFornitore.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The supplier discounts (247): the save gate of a rule, the tiers of a rule and the print
    /// without a supplier. The constructor reads the database, so the model is made without it.
    /// </summary>
    public class ScontiFornitoreTests
    {
        private static ScontiFornitoreVVM Modello() =>
            (ScontiFornitoreVVM)RuntimeHelpers.GetUninitializedObject(typeof(ScontiFornitoreVVM));

        private static bool Abilita(ScontiFornitoreVVM model, string comando) =>
            (bool)typeof(ScontiFornitoreVVM).GetMethod(comando, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);

        [Fact]
        public void Regola_salvata_solo_con_fornitore_e_senza_ripetere_produttore_categoria_e_unita()
        {
            var model = Modello();
            var esistente = new Scontimagazzino { Id = 1, IdFornitore = 7, IdProduttore = 2, IdCategoriaSconto = 3, IdUnitaMisura = 4 };
            model.ListaSconti = new ObservableCollection<Scontimagazzino> { esistente };

            model.ItemCorrenteSconti = new Scontimagazzino { IdProduttore = 2, IdCategoriaSconto = 3, IdUnitaMisura = 5 };
            Assert.False(Abilita(model, "AbilitaAggiornaScontoCommand"));

            model.ItemCorrenteSconti.IdFornitore = 7;
            Assert.True(Abilita(model, "AbilitaAggiornaScontoCommand"));

            model.ItemCorrenteSconti.IdUnitaMisura = 4;
            Assert.False(Abilita(model, "AbilitaAggiornaScontoCommand"));
            Assert.True(model.ItemCorrenteSconti.IsDuplicate);

            // A stored rule is not a duplicate of itself.
            model.ItemCorrenteSconti = (Scontimagazzino)esistente.Clone();
            Assert.True(Abilita(model, "AbilitaAggiornaScontoCommand"));
        }

        [Fact]
        public void Scaglioni_solo_su_regola_salvata_e_con_quantita_non_ripetuta()
        {
            var model = Modello();
            model.ItemCorrenteSconti = new Scontimagazzino();
            Assert.False(Abilita(model, "AbilitaNuovoDettaglioCommand"));
            model.ItemCorrenteSconti.Id = 5;
            Assert.True(Abilita(model, "AbilitaNuovoDettaglioCommand"));

            // The tier repeats the quantity of another: it is refused before the database (the
            // model has no provider) and stays in the form.
            model.ItemCorrenteSconti.ListaScontiDettaglio = new ObservableCollection<Scontimagazzinosconti>
            {
                new Scontimagazzinosconti { Id = 1, IdScontiMagazzino = 5, QuantitaScaglione = 10, Sconto01 = 5 }
            };
            var scaglione = new Scontimagazzinosconti { IdScontiMagazzino = 5, QuantitaScaglione = 10, Sconto01 = 8 };
            model.ItemCorrenteScontiDettaglio = scaglione;
            model.AggiornaDettaglio();
            Assert.Same(scaglione, model.ItemCorrenteScontiDettaglio);
        }

        [Fact]
        public void Stampa_senza_fornitore_chiede_di_sceglierlo()
        {
            var model = Modello();
            model.Stampa();
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Scegliere prima un fornitore", System.Windows.MessageBox.Shown);
        }
    }
}
