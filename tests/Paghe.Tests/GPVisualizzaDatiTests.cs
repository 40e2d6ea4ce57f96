/*
 * Tests of the computed-days view model, which is made with GetUninitializedObject so that no
 * constructor runs and every field the tests don't set keeps its default. The tests assign the
 * current day and then read two lists that the model derives from that day's lines. The Can checks
 * are private instance methods, so Puo calls them by name through reflection.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using GPVisualizzaDati.VVModel;
using Dettaglio = GPCalcoloDati.Model.Gpdatigiornalieridettaglio;
using Giorno = GPVisualizzaDati.Model.Gpdatigiornalieri;

namespace Paghe.Tests
{
    /// <summary>
    /// The computed days' screen (337): a day's lines split into justifications and premiums, and
    /// the limits of moving through the month and of deleting. The view model's constructor reads
    /// the database, so it is made without it.
    /// </summary>
    public class GPVisualizzaDatiTests
    {
        /// <summary>
        /// February 2024 is a leap month, so the month runs from the 1st to the 29th, and these two
        /// dates are the limits the navigation checks compare against.
        /// </summary>
        private static GPVisualizzaDatiVVM Modello()
        {
            var model = (GPVisualizzaDatiVVM)RuntimeHelpers.GetUninitializedObject(typeof(GPVisualizzaDatiVVM));
            model.GPVisualizzaDatiCorrente = new GPVisualizzaDati.Model.GPVisualizzaDati { DataInizioMese = new DateTime(2024, 2, 1), DataFineMese = new DateTime(2024, 2, 29) };
            return model;
        }

        /// <summary>
        /// GetMethod returns null when the name is wrong, so a misspelt method name ends in a
        /// NullReferenceException rather than in a failed assertion.
        /// </summary>
        private static bool Puo(GPVisualizzaDatiVVM model, string metodo) =>
            (bool)typeof(GPVisualizzaDatiVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);

        [Fact]
        public void Le_righe_del_giorno_si_dividono_in_giustificativi_e_maggiorazioni()
        {
            var model = Modello();
            // The assertions that follow rely on this assignment alone to fill both lists: lines
            // of Tipo "G" go to the justifications and lines of Tipo "M" go to the premiums, each
            // list keeping the order of the source lines.
            model.GPDatiGiornalieriDipendenteCorrente = new Giorno
            {
                ListaGPDatiGiornalieriDettaglio = new ObservableCollection<Dettaglio>
                {
                    new Dettaglio { Tipo = "G", IdPresenzeCodici = 20 },
                    new Dettaglio { Tipo = "M", IdPresenzeCodici = 10 },
                    new Dettaglio { Tipo = "M", IdPresenzeCodici = 11 }
                }
            };
            Assert.Equal(new[] { 20 }, model.ListaGPDatiGiornalieriGiustificativi.Select(z => z.IdPresenzeCodici));
            Assert.Equal(new[] { 10, 11 }, model.ListaGPDatiGiornalieriMaggiorazioni.Select(z => z.IdPresenzeCodici));

            // Another day without lines leaves both lists empty, not the previous day's.
            model.GPDatiGiornalieriDipendenteCorrente = new Giorno();
            // The expected value is null rather than an empty collection, because the new day
            // leaves ListaGPDatiGiornalieriDettaglio at its default.
            Assert.Null(model.ListaGPDatiGiornalieriGiustificativi);
            Assert.Null(model.ListaGPDatiGiornalieriMaggiorazioni);
        }

        [Fact]
        public void Si_scorre_dentro_il_mese_e_si_cancella_solo_un_giorno_salvato()
        {
            var model = Modello();
            // With no current day, moving forward is refused.
            Assert.False(Puo(model, "CanAvanti"));
            // The 1st is DataInizioMese, so there is no going back. Id 5 marks a saved day, which
            // allows deletion.
            model.GPDatiGiornalieriDipendenteCorrente = new Giorno { Id = 5, DataOdierna = new DateTime(2024, 2, 1) };
            Assert.False(Puo(model, "CanIndietro"));
            Assert.True(Puo(model, "CanAvanti"));
            Assert.True(Puo(model, "CanCancella"));
            // The 29th is DataFineMese, so there is no going forward. Id keeps its default, so the
            // day counts as unsaved and cannot be deleted.
            model.GPDatiGiornalieriDipendenteCorrente = new Giorno { DataOdierna = new DateTime(2024, 2, 29) };
            Assert.True(Puo(model, "CanIndietro"));
            Assert.False(Puo(model, "CanAvanti"));
            Assert.False(Puo(model, "CanCancella"));
        }
    }
}
