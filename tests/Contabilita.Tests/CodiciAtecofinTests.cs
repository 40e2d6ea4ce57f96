using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using CodiciAtecofin.Model;
using CodiciAtecofin.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The ATECOFIN codes' filters (CodiciAtecofinVVM.FiltraPerAnno, FiltraPerSettore and
    /// FiltraPerDescrizione, run by the year and sector combos and the description box): the year's
    /// rows without a code are its sectors, never listed; sector and description narrow the year's
    /// codes, the description whatever its case. The constructor reads the codes from the database,
    /// so the model is made without it.
    /// </summary>
    public class CodiciAtecofinTests
    {
        [Fact]
        public void AnnoSettoreEDescrizioneRestringonoLaLista()
        {
            var model = (CodiciAtecofinVVM)RuntimeHelpers.GetUninitializedObject(typeof(CodiciAtecofinVVM));
            typeof(CodiciAtecofinVVM).GetProperty("ListaAteco").SetValue(model, new ObservableCollection<Atecofin>
            {
                new Atecofin { Anno = 2025, Settore = "C", Codice = null, Descrizione = "Attività manifatturiere" },
                new Atecofin { Anno = 2025, Settore = "G", Codice = null, Descrizione = "Commercio" },
                new Atecofin { Anno = 2025, Settore = "C", Codice = "107100", Descrizione = "Produzione di PANE" },
                new Atecofin { Anno = 2025, Settore = "C", Codice = "110700", Descrizione = "Bibite analcoliche" },
                new Atecofin { Anno = 2025, Settore = "G", Codice = "472400", Descrizione = "Commercio di pane e dolci" },
                new Atecofin { Anno = 2007, Settore = "C", Codice = "107100", Descrizione = "Produzione di pane" }
            });
            var notificate = new List<string>();
            model.PropertyChanged += (s, e) => notificate.Add(e.PropertyName);

            model.AnnoFiltro = 2025;
            Assert.Equal(new[] { "107100", "110700", "472400" }, model.FiltraPerAnno().Cast<Atecofin>().Select(x => x.Codice));
            Assert.Equal(new[] { "", "C", "G" }, model.ListaSettore);
            Assert.Contains("ListaSettore", notificate);

            model.DescrizioneFiltro = "pan";
            Assert.Equal(new[] { "107100", "472400" }, model.FiltraPerDescrizione().Cast<Atecofin>().Select(x => x.Codice));

            model.SettoreFiltro = "G";
            Assert.Equal(new[] { "472400" }, model.FiltraPerSettore().Cast<Atecofin>().Select(x => x.Codice));

            model.SettoreFiltro = null;
            model.DescrizioneFiltro = string.Empty;
            model.AnnoFiltro = 2007;
            Assert.Equal(new[] { "107100" }, model.FiltraPerAnno().Cast<Atecofin>().Select(x => x.Codice));
            Assert.Equal(new[] { "" }, model.ListaSettore);
        }
    }
}
