/*
 * Reads the sector view model's private save predicates and its CaricaRaccordi step on an instance
 * built without its constructor. Settore makes a sector with empty link lists so the predicates
 * have lists to enumerate. Modello sets the list, the current sector and the year 2024. Abilita
 * returns the boxed result, which the tests compare with true or false through Assert.Equal.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using SettoriAttivita.Model;
using SettoriAttivita.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// Business sectors (077): the checks that let a sector, its balance-sheet links and its notes
    /// links be saved, and the links shown for the chosen year. The view model's constructor reads
    /// the database, so it is made without it.
    /// </summary>
    public class SettoriAttivitaTests
    {
        private static SettoriAttivitaVVM Modello(Settoriattivita corrente, params Settoriattivita[] settori)
        {
            var model = (SettoriAttivitaVVM)RuntimeHelpers.GetUninitializedObject(typeof(SettoriAttivitaVVM));
            model.ListaSettoriAttivita = new ObservableCollection<Settoriattivita>(settori);
            model.ItemCorrente = corrente;
            model.Esercizio = 2024;
            return model;
        }

        private static Settoriattivita Settore(short id, bool? predefinito = null)
        {
            // Both link lists are set here, so every sector starts with empty, non-null lists.
            return new Settoriattivita { Id = id, Codice = "S" + id, Descrizione = "Settore", swPredefinito = predefinito, ListaCEE = new ObservableCollection<Raccorditassonomia>(), ListaNI = new ObservableCollection<Raccorditassonomia>() };
        }

        private static object Abilita(SettoriAttivitaVVM model, string metodo)
        {
            // It returns object so the same helper can also call CaricaRaccordi, whose result is
            // ignored.
            return typeof(SettoriAttivitaVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        [Fact]
        public void SoloUnSettorePuoEsserePredefinitoEServonoCodiceEDescrizione()
        {
            var predefinito = Settore(1, true);
            var nuovo = Settore(0, true);
            var model = Modello(nuovo, predefinito);
            // Sector 1 is already the default, so a second default is refused.
            Assert.Equal(false, Abilita(model, "AbilitaAggiornaCommand"));
            nuovo.swPredefinito = false;
            Assert.Equal(true, Abilita(model, "AbilitaAggiornaCommand"));
            // The default sector itself may be saved again.
            model.ItemCorrente = predefinito;
            Assert.Equal(true, Abilita(model, "AbilitaAggiornaCommand"));

            // The view asks each field's error, which marks the sector invalid.
            nuovo.Descrizione = null;
            // Reading the indexer is what records the error, so it must happen before
            // AbilitaAggiornaCommand is asked.
            Assert.Equal("Campo obbligatorio", nuovo["Descrizione"]);
            model.ItemCorrente = nuovo;
            Assert.Equal(false, Abilita(model, "AbilitaAggiornaCommand"));
        }

        [Fact]
        public void IlRaccordoCeeNonSiRipeteNellEsercizioEVuoleUnLatoEsiVedeNelSuoAnno()
        {
            var settore = Settore(1);
            settore.ListaCEE.Add(new Raccorditassonomia { Id = 5, IdTassonomia = 1, IdTassonomiaNegativo = 10, Esercizio = 2024 });
            settore.ListaCEE.Add(new Raccorditassonomia { Id = 6, IdTassonomia = 1, IdTassonomiaPositivo = 11, Esercizio = 2023 });
            var model = Modello(settore, settore);

            model.ItemCeeCorrente = new Raccorditassonomia { IdTassonomia = 1, IdTassonomiaNegativo = 10, Esercizio = 2024 };
            // Same taxonomy, negative side and year as stored link 5: a duplicate.
            Assert.Equal(false, Abilita(model, "AbilitaAggiornaCEECommand"));
            model.ItemCeeCorrente = settore.ListaCEE[0];
            // The stored link itself is not taken as its own duplicate.
            Assert.Equal(true, Abilita(model, "AbilitaAggiornaCEECommand"));
            model.Esercizio = 2023;
            model.ItemCeeCorrente = new Raccorditassonomia { IdTassonomia = 1, IdTassonomiaNegativo = 10 };
            // In 2023 the 2024 link does not count, so the same values are accepted.
            Assert.Equal(true, Abilita(model, "AbilitaAggiornaCEECommand"));
            model.ItemCeeCorrente = new Raccorditassonomia { IdTassonomia = 1, IdTassonomiaPositivo = 0 };
            // No side is set: a positive of 0 and no negative.
            Assert.Equal(false, Abilita(model, "AbilitaAggiornaCEECommand"));

            // ListaRaccordi is expected to keep only the links of the model's year, here 2023, so
            // link 6 is left.
            Abilita(model, "CaricaRaccordi");
            Assert.Equal(6, Assert.Single(model.ListaRaccordi).Id);
        }

        [Fact]
        public void IlRaccordoNotaIntegrativaNonSiRipetePerTipoConto()
        {
            var settore = Settore(1);
            settore.ListaNI.Add(new Raccorditassonomia { Id = 7, Tipo = "C", IdTassonomiaNi = 20, Esercizio = 2023 });
            var model = Modello(settore, settore);

            model.ItemCeeCorrente = new Raccorditassonomia { Tipo = "C", IdTassonomiaNi = 20 };
            // Same account type C and taxonomy 20 as link 7 from 2023: refused although the model
            // is in 2024.
            Assert.Equal(false, Abilita(model, "AbilitaAggiornaNICommand"));
            model.ItemCeeCorrente.Tipo = "F";
            // Type F makes it a different link.
            Assert.Equal(true, Abilita(model, "AbilitaAggiornaNICommand"));
            model.ItemCeeCorrente.IdTassonomiaNi = null;
            // With no notes taxonomy the link is refused.
            Assert.Equal(false, Abilita(model, "AbilitaAggiornaNICommand"));
        }
    }
}
