/*
 * The Modello helper makes the view model without its constructor, with the given tree rows and an
 * empty item list. Abilita calls a private boolean gate by name. Each test changes one field of
 * the current row at a time and checks the gate after each change, so the order of steps decides
 * which rule is being tested. The instance carries no state from one test to the next.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using VociAmmortamento.Model;
using VociAmmortamento.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// Depreciation items (124): the checks that let a node of the groups tree, a yearly coefficient,
    /// a link code and an item be saved or deleted. The view model's constructor reads the
    /// database, so it is made without it.
    /// </summary>
    public class VociAmmortamentoTests
    {
        private static VociAmmortamentoVVM Modello(params Cespitigruppi[] gruppi)
        {
            var model = (VociAmmortamentoVVM)RuntimeHelpers.GetUninitializedObject(typeof(VociAmmortamentoVVM));
            model.ListaCespitiGruppi = new ObservableCollection<Cespitigruppi>(gruppi);
            model.ListaCespitiVoci = new ObservableCollection<Cespitivoci>();
            return model;
        }

        private static bool Abilita(VociAmmortamentoVVM model, string metodo)
        {
            return (bool)typeof(VociAmmortamentoVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        [Fact]
        public void IlNodoSiSalvaConCodiceUnicoNelSuoLivello()
        {
            // A three-level tree: group 1, species 2 under it, and an item row under the species
            // that names item 10.
            var gruppo = new Cespitigruppi { Id = 1, Tipo = "G", Codice = "01", Descrizione = "Fabbricati" };
            var specie = new Cespitigruppi { Id = 2, Tipo = "S", IdParent = 1, Codice = "A", Descrizione = "Industriali" };
            var voce = new Cespitigruppi { Id = 3, Tipo = "V", IdParent = 2, IdVoce = 10 };
            var model = Modello(gruppo, specie, voce);
            // ItemCorrente is still unset here, so the gate is closed.
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));

            model.ItemCorrente = new Cespitigruppi { Tipo = "G", Codice = "02" };
            // The description is required: with only a type and a code, the gate stays closed.
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            model.ItemCorrente.Descrizione = "Impianti";
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));
            // A group's code is unique among all rows, of any type.
            model.ItemCorrente.Codice = "A";
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            // The stored group is no duplicate of itself, so its own code "01" passes.
            model.ItemCorrente = gruppo;
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));

            // A species' code only among the species of its group.
            model.ItemCorrente = new Cespitigruppi { Tipo = "S", IdParent = 1, Codice = "A", Descrizione = "Civili" };
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            // No species sits under parent 5, so code "A" is free there.
            model.ItemCorrente.IdParent = 5;
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));

            // An item row names an item, once under each species.
            model.ItemCorrente = new Cespitigruppi { Tipo = "V", IdParent = 2 };
            // An item row with no IdVoce is refused. Item 10 under species 2 is already there, so
            // it is refused too. Under parent 6 it passes.
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            model.ItemCorrente.IdVoce = 10;
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            model.ItemCorrente.IdParent = 6;
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));
        }

        [Fact]
        public void IlCoefficienteVuoleUnAnnoNuovoEUnValore()
        {
            var model = Modello();
            model.VoceCorrente = new Cespitivoci { Id = 10, Codice = "V1", Descrizione = "Macchinari" };
            model.VoceCorrente.ListaCoefficienti = new ObservableCollection<Cespiticoefficienti>
            {
                new Cespiticoefficienti { Id = 4, IdVoce = 10, Anno = 2020, Aliquota = 10m }
            };

            // Worked path: with no year the gate is closed, and 2020 already exists, so it stays
            // closed. Year 2024 opens it. A zero rate closes it, and setting AnniMassimo to 8
            // opens it again even with the rate still at 0.
            model.CoefficienteCorrente = new Cespiticoefficienti { IdVoce = 10, Aliquota = 12.5m };
            Assert.False(Abilita(model, "AbilitaAggiornaCoefficienteCommand"));
            model.CoefficienteCorrente.Anno = 2020;
            Assert.False(Abilita(model, "AbilitaAggiornaCoefficienteCommand"));
            model.CoefficienteCorrente.Anno = 2024;
            Assert.True(Abilita(model, "AbilitaAggiornaCoefficienteCommand"));
            model.CoefficienteCorrente.Aliquota = 0m;
            Assert.False(Abilita(model, "AbilitaAggiornaCoefficienteCommand"));
            model.CoefficienteCorrente.AnniMassimo = 8;
            Assert.True(Abilita(model, "AbilitaAggiornaCoefficienteCommand"));
            // The row being edited is no duplicate of itself.
            model.CoefficienteCorrente = model.VoceCorrente.ListaCoefficienti[0];
            Assert.True(Abilita(model, "AbilitaAggiornaCoefficienteCommand"));
        }

        [Fact]
        public void RaccordoEVoceInUsoNonSiCancellano()
        {
            var model = Modello(new Cespitigruppi { Id = 3, Tipo = "V", IdParent = 2, IdVoce = 10 });
            var usata = new Cespitivoci { Id = 10, Codice = "V1", Descrizione = "Macchinari", IdCespitiRaccordi = 7 };
            model.ListaCespitiVoci.Add(usata);

            // Raccordo 7 is named by item 10, so it can't be deleted. Raccordo 8 is not named and
            // can be. A raccordo with no Id, not yet saved, is refused as well.
            model.RaccordoCorrente = new Cespitiraccordi { Id = 7, Codice = "R1", Descrizione = "Impianti" };
            Assert.False(Abilita(model, "AbilitaCancellaRaccordoCommand"));
            model.RaccordoCorrente = new Cespitiraccordi { Id = 8, Codice = "R2", Descrizione = "Mobili" };
            Assert.True(Abilita(model, "AbilitaCancellaRaccordoCommand"));
            model.RaccordoCorrente = new Cespitiraccordi { Codice = "R3", Descrizione = "Nuovo" };
            Assert.False(Abilita(model, "AbilitaCancellaRaccordoCommand"));

            // Item 10 is named by the tree row, and deleting it is refused. Item 11 appears
            // nowhere, so it can be deleted.
            model.VoceCorrente = usata;
            Assert.False(Abilita(model, "AbilitaCancellaVoceCommand"));
            model.VoceCorrente = new Cespitivoci { Id = 11, Codice = "V2", Descrizione = "Arredi" };
            Assert.True(Abilita(model, "AbilitaCancellaVoceCommand"));
        }
    }
}
