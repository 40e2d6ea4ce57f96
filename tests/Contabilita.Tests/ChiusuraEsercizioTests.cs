using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Media;
using ChiusuraEsercizio.Model;
using ChiusuraEsercizio.VVModel;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// The year-end closing (ChiusuraEsercizioVVM.CreaNuovoEsercizio): once an activity's balances
    /// are read (CalcoloSaldi, from the database), UtilePerdita works out the profit or loss from
    /// the economic accounts, checks it against the balance-sheet ones and asks to confirm before
    /// posting it. The view model's constructor reads the database, so it is skipped and the steps
    /// are reached by name; the test message box answers no choice, so nothing is posted.
    /// </summary>
    public class ChiusuraEsercizioTests
    {
        private static ChiusuraEsercizioVVM Chiusura(params SaldiContabili[] saldi)
        {
            var model = (ChiusuraEsercizioVVM)RuntimeHelpers.GetUninitializedObject(typeof(ChiusuraEsercizioVVM));
            model.AttivitaCorrente = new Aziendeattivita { Descrizione = "Commercio" };
            model.Saldi = new ObservableCollection<SaldiContabili>(saldi);
            return model;
        }

        private static object Chiama(ChiusuraEsercizioVVM model, string metodo)
        {
            return typeof(ChiusuraEsercizioVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        private static object Colore(ChiusuraEsercizioVVM model) => typeof(ChiusuraEsercizioVVM).GetProperty("ColoreRisultatoFore").GetValue(model);

        // Other tests show messages at the same time: the list is read under its lock.
        private static List<string> Messaggi(int dopo)
        {
            lock (MessageBox.Shown) return MessageBox.Shown.Skip(dopo).ToList();
        }

        private static SaldiContabili Saldo(string tiposottoconto, decimal dare, decimal avere)
        {
            return new SaldiContabili { TipoConto = "G", TipoSottoconto = tiposottoconto, Dare = dare, Avere = avere };
        }

        [Fact]
        public void UtileDEsercizioDaiContiEconomici()
        {
            var model = Chiusura(Saldo("E", 1000, 0), Saldo("E", 0, 1300), Saldo("P", 500, 0), Saldo("P", 0, 200));
            int messaggi = Messaggi(0).Count;

            // Not confirmed: the result is worked out, but no entry is written.
            Assert.False((bool)Chiama(model, "UtilePerdita"));
            Assert.Equal(300, model.RisultatoEsercizio);
            Assert.Equal("Utile d'esercizio", model.lblRisultato);
            Assert.Same(Brushes.White, Colore(model));
            Assert.Contains("Confermi la chiusura per l'attività Commercio", Messaggi(messaggi));
            Assert.DoesNotContain("ERRORE !!! presenza di sbilanci", Messaggi(messaggi));
        }

        [Fact]
        public void PerditaConSbilancioTraEconomicoEPatrimoniale()
        {
            var model = Chiusura(Saldo("E", 1000, 0), Saldo("E", 0, 100), Saldo("P", 0, 500), Saldo("O", 0, 100));
            int messaggi = Messaggi(0).Count;

            Chiama(model, "UtilePerdita");

            Assert.Equal(-900, model.RisultatoEsercizio);
            Assert.Equal("Perdita d'esercizio", model.lblRisultato);
            Assert.Same(Brushes.Red, Colore(model));
            // The balance-sheet accounts net 600 against a loss of 900.
            Assert.Contains("ERRORE !!! presenza di sbilanci", Messaggi(messaggi));
        }

        [Fact]
        public void ChiusuraSoloConAziendaEDal2002()
        {
            var model = Chiusura();
            FieldInfo esercizio = typeof(ChiusuraEsercizioVVM).GetField("eserciziocorrente", BindingFlags.NonPublic | BindingFlags.Instance);
            esercizio.SetValue(model, 2024);
            Assert.False((bool)Chiama(model, "AbilitaNuovoEsercizioCommand"));

            typeof(ChiusuraEsercizioVVM).GetField("aziendacorrente", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, new Aziende());
            Assert.True((bool)Chiama(model, "AbilitaNuovoEsercizioCommand"));
            esercizio.SetValue(model, 2001);
            Assert.False((bool)Chiama(model, "AbilitaNuovoEsercizioCommand"));
        }
    }
}
