using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using Situazioneordini.Model;
using Situazioneordini.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The orders situation (094): the contract and site check of its filters. The constructor
    /// and the movement search read the database, and the print opens the article filter window,
    /// so the model is made without the database and only the check runs.
    /// </summary>
    public class SituazioneordiniTests
    {
        private static SituazioneordiniVVM Modello() =>
            (SituazioneordiniVVM)RuntimeHelpers.GetUninitializedObject(typeof(SituazioneordiniVVM));

        [Fact]
        public void Cantiere_accettato_solo_se_e_quello_dell_appalto()
        {
            var model = Modello();
            model.ListaCommesse = new ObservableCollection<Aziendeappaltocommessa>
            {
                new Aziendeappaltocommessa(),
                new Aziendeappaltocommessa { Id = 1, Cantiere = 5 },
            };
            Assert.True(model.ctrCantiere(null, 6, "T"));
            Assert.True(model.ctrCantiere(1, null, "T"));
            Assert.True(model.ctrCantiere(1, 5, "T"));
            Assert.False(model.ctrCantiere(1, 6, "T"));
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Cantiere non appartenente all'appalto", System.Windows.MessageBox.Shown);
        }
    }
}
