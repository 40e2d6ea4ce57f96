/*
 * Calls the VAT sections view model's private rules on an instance built without its constructor,
 * reaching its types through the Sezionali extern alias. Modello supplies three existing sections,
 * V 1, V 4 and C 1. ctrRegistro numbers after them and AbilitaAggiornaCommand checks for
 * duplicates against them. ctrCantiere is checked against ListaCommesse, which its own test sets.
 */
extern alias Sezionali;
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Sezionali::Sezionaliiva.VVModel;
using Commessa = Sezionali::Sezionaliiva.Model.Aziendeappaltocommessa;
using Sezionale = Sezionali::Sezionaliiva.Model.Sezionaliiva;

namespace Contabilita.Tests
{
    /// <summary>
    /// The VAT sections' edit view: ctrRegistro numbers a new section and sets the receipts rules,
    /// AbilitaAggiornaCommand keeps register and number unique before a save, ctrCantiere checks
    /// the site against the job. The view model's constructor reads the database, so it is made
    /// without it and its internal rules are reached by name.
    /// </summary>
    public class SezionaliivaTests
    {
        private static object Invoca(SezionaliivaVVM model, string metodo, params object[] argomenti)
        {
            // The arguments arrive boxed; a null passed here reaches the method's first parameter
            // as no job.
            return typeof(SezionaliivaVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);
        }

        private static SezionaliivaVVM Modello(Sezionale corrente)
        {
            var model = (SezionaliivaVVM)RuntimeHelpers.GetUninitializedObject(typeof(SezionaliivaVVM));
            // Register V has sections 1 and 4, C has 1, and A has none.
            model.ListaSezionaliIva = new ObservableCollection<Sezionale>
            {
                new Sezionale { Id = 1, RegistroIVA = "V", Sezionale = 1, Descrizione = "Vendite" },
                new Sezionale { Id = 2, RegistroIVA = "V", Sezionale = 4, Descrizione = "Vendite CEE" },
                new Sezionale { Id = 3, RegistroIVA = "C", Sezionale = 1, Descrizione = "Corrispettivi" }
            };
            model.ItemCorrente = corrente;
            return model;
        }

        [Fact]
        public void IlNuovoSezionaleSegueLUltimoDelRegistroEIlCorrispettivoVentilatoSiContabilizzaAGiorni()
        {
            var vendite = Modello(new Sezionale { RegistroIVA = "V" });
            Invoca(vendite, "ctrRegistro");
            // The highest V section is 4, so the new one gets 5.
            Assert.Equal(5, vendite.ItemCorrente.Sezionale);
            Assert.False(vendite.swRegistro);

            var acquisti = Modello(new Sezionale { RegistroIVA = "A" });
            Invoca(acquisti, "ctrRegistro");
            // Register A has no sections, so numbering starts at 1.
            Assert.Equal(1, acquisti.ItemCorrente.Sezionale);

            var corrispettivi = Modello(new Sezionale { RegistroIVA = "C", Sezionale = 7, TipoSezionaleCorrispettivi = "V" });
            Invoca(corrispettivi, "ctrRegistro");
            // A number already given is kept, 7 rather than the next free 2.
            Assert.Equal(7, corrispettivi.ItemCorrente.Sezionale);
            Assert.True(corrispettivi.swRegistro);
            Assert.False(corrispettivi.swCorrispettivi);
            // A section with receipts type V is expected to be accounted day by day.
            Assert.True(corrispettivi.ItemCorrente.swContabilizzazioneGiornoCorrispettivi);
        }

        [Fact]
        public void RegistroENumeroNonSiRipetonoSalvoNellaStessaRiga()
        {
            // V 4 is held by Id 2 and this section has no Id.
            Assert.False((bool)Invoca(Modello(new Sezionale { RegistroIVA = "V", Sezionale = 4, Descrizione = "Copia" }), "AbilitaAggiornaCommand"));
            // Id 2 matches only its own row, so it passes.
            Assert.True((bool)Invoca(Modello(new Sezionale { Id = 2, RegistroIVA = "V", Sezionale = 4, Descrizione = "Vendite CEE" }), "AbilitaAggiornaCommand"));
            // Id 2 moved to V 1, which Id 1 already holds.
            Assert.False((bool)Invoca(Modello(new Sezionale { Id = 2, RegistroIVA = "V", Sezionale = 1, Descrizione = "Vendite CEE" }), "AbilitaAggiornaCommand"));
            // C 2 is free.
            Assert.True((bool)Invoca(Modello(new Sezionale { RegistroIVA = "C", Sezionale = 2, Descrizione = "Negozio" }), "AbilitaAggiornaCommand"));
        }

        [Fact]
        public void IlCantiereDeveEssereQuelloDellaCommessa()
        {
            var model = Modello(new Sezionale());
            model.ListaCommesse = new ObservableCollection<Commessa>
            {
                new Commessa { Id = 1, Cantiere = 10 },
                new Commessa { Id = 2 }
            };
            // Job 1 has site 10: a match.
            Assert.True((bool)Invoca(model, "ctrCantiere", 1, 10));
            Assert.False((bool)Invoca(model, "ctrCantiere", 1, 11));
            // Job 2 has no site, so a given site is refused.
            Assert.False((bool)Invoca(model, "ctrCantiere", 2, 11));
            // With no job, any site passes.
            Assert.True((bool)Invoca(model, "ctrCantiere", null, 11));
        }
    }
}
