/*
 * Checks the pension-fund view model's field validation and its private command-enabling methods.
 * The instance is built without its constructor, so the fund, profile and code table are set
 * directly. Field errors come from each item's string indexer. The enabling methods decide from
 * the current fund and profile whether update and delete may run.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using FondiPensione.Model;
using FondiPensione.VVModel;
using Libreria.GestioneTabelle;
using Fondo = FondiPensione.Model.FondiPensione;

namespace Paghe.Tests
{
    /// <summary>
    /// The pension funds (042): the checks that keep off saving a fund and a profile, and the COVIP
    /// code's description. The view model's constructor reads the database, so it is made without it.
    /// </summary>
    public class FondiPensioneTests
    {
        private static FondiPensioneVVM Modello() => (FondiPensioneVVM)RuntimeHelpers.GetUninitializedObject(typeof(FondiPensioneVVM));

        /// <summary>
        /// Invokes a private parameterless method and returns whether that command may run.
        /// </summary>
        private static bool Abilita(FondiPensioneVVM model, string metodo) =>
            (bool)typeof(FondiPensioneVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);

        [Fact]
        public void Un_fondo_si_salva_con_la_descrizione_e_si_cancella_dopo_il_primo_salvataggio()
        {
            var model = Modello();
            model.ItemCorrente = new Fondo();
            // A new fund has no description, so the indexer reports it and neither command is
            // enabled.
            Assert.Equal("Campo obbligatorio", model.ItemCorrente["Descrizione"]);
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            Assert.False(Abilita(model, "AbilitaCancellaCommand"));
            model.ItemCorrente.Descrizione = "FONDO EDILIZIA";
            Assert.Null(model.ItemCorrente["Descrizione"]);
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));
            // Delete is enabled once the fund has an Id.
            model.ItemCorrente.Id = 3;
            Assert.True(Abilita(model, "AbilitaCancellaCommand"));
        }

        [Fact]
        public void Un_profilo_si_salva_solo_con_percentuali_fino_a_cento_e_con_la_base_di_calcolo()
        {
            var model = Modello();
            model.ItemCorrente = new Fondo { Descrizione = "FONDO EDILIZIA" };
            model.ProfiloCorrente = new FondiPensioneProfili { Descrizione = "BASE", PercentualeTfr = 100m };
            // 100 is accepted, while 100.5 below is rejected with a message and blocks the profile
            // update.
            Assert.Null(model.ProfiloCorrente["PercentualeTfr"]);
            Assert.True(Abilita(model, "AbilitaAggiornaProfiloCommand"));

            model.ProfiloCorrente.PercentualeTfr = 100.5m;
            Assert.Equal("Percentuale non valida", model.ProfiloCorrente["PercentualeTfr"]);
            Assert.False(Abilita(model, "AbilitaAggiornaProfiloCommand"));

            // The employer's rate needs its base, though no message says so.
            model.ProfiloCorrente.PercentualeTfr = 50m;
            model.ProfiloCorrente.PercentualeAzienda = 1.2m;
            Assert.Null(model.ProfiloCorrente["PercentualeAzienda"]);
            // An employer rate without its calculation base gives no field error but still
            // disables the update.
            Assert.False(Abilita(model, "AbilitaAggiornaProfiloCommand"));
            model.ProfiloCorrente.BaseCalcoloAzienda = 2;
            model.ProfiloCorrente.PercentualeDipendente = 0m;
            Assert.Null(model.ProfiloCorrente["BaseCalcoloAzienda"]);
            Assert.True(Abilita(model, "AbilitaAggiornaProfiloCommand"));
            // The new profile has no Id, so it cannot be deleted.
            Assert.False(Abilita(model, "AbilitaCancellaProfiloCommand"));
        }

        [Fact]
        public void Il_codice_COVIP_si_cerca_su_quattro_cifre()
        {
            var model = Modello();
            model.ListaCodiciCovip = new ObservableCollection<Tabelle>
            {
                new Tabelle(),
                new Tabelle { Codice = "0042", Descrizione = "FONDO PENSIONE COMPLEMENTARE" }
            };
            // The method is selected by its int? signature.
            var leggi = typeof(FondiPensioneVVM).GetMethod("LeggiDescrizioneCovip", BindingFlags.NonPublic | BindingFlags.Instance, new[] { typeof(int?) });
            // 42 is matched against the four-digit code "0042", and the row with no code does not
            // stop the search. 43 finds nothing, and null returns null.
            Assert.Equal("FONDO PENSIONE COMPLEMENTARE", leggi.Invoke(model, new object[] { 42 }));
            Assert.Null(leggi.Invoke(model, new object[] { 43 }));
            Assert.Null(leggi.Invoke(model, new object[] { null }));
        }
    }
}
