using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using GPTurni.VVModel;

namespace Paghe.Tests
{
    /// <summary>
    /// Shifts (266): the detail rows' numbers, as rows are added and removed, and the rule that
    /// rows are added only to a saved shift. The view model reads the timetable codes in its
    /// constructor, so it is made without it.
    /// </summary>
    public class GPTurniTests
    {
        private static object Invoca(object oggetto, string metodo) =>
            oggetto.GetType().GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(oggetto, null);

        [Fact]
        public void Righe_numerate_da_uno_e_rinumerate_dopo_la_cancellazione()
        {
            var model = (GPTurniVVM)RuntimeHelpers.GetUninitializedObject(typeof(GPTurniVVM));
            model.GPTurniCorrente = new GPTurni.Model.GPTurni { ListaTurniDettaglio = new ObservableCollection<GPTurni.Model.GPTurni>() };
            Assert.False((bool)Invoca(model, "CanAggiungiRigo"));

            model.GPTurniCorrente.Id = 7;
            Assert.True((bool)Invoca(model, "CanAggiungiRigo"));
            for (int i = 0; i < 3; i++)
                Invoca(model, "AggiungiRigo");
            var righe = model.GPTurniCorrente.ListaTurniDettaglio;
            Assert.Equal(new byte?[] { 1, 2, 3 }, righe.Select(r => r.Rigo));
            Assert.All(righe, r => Assert.Equal(7, r.IdGPTurni));

            var terza = righe[2];
            model.GPTurniDettaglioCorrente = righe[1];
            model.CancellaRigo();
            Assert.Equal(new byte?[] { 1, 2 }, righe.Select(r => r.Rigo));
            Assert.Same(terza, righe[1]);
        }
    }
}
