using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using Ufficiiva.Model;
using Ufficiiva.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The VAT offices' filters (UfficiivaVVM.FiltraPerSettore and FiltraPerDescrizione, run by the
    /// type combo and the name box): the type must match exactly, the name is found anywhere in the
    /// denomination whatever its case, and both apply together to the full list. The constructor
    /// reads the offices from the database, so the model is made without it.
    /// </summary>
    public class UfficiivaTests
    {
        [Fact]
        public void TipoEDenominazioneSiCombinanoSullaListaIntera()
        {
            var model = (UfficiivaVVM)RuntimeHelpers.GetUninitializedObject(typeof(UfficiivaVVM));
            typeof(UfficiivaVVM).GetProperty("ListaUffiva").SetValue(model, new ObservableCollection<Ufficifinanziari>
            {
                new Ufficifinanziari { Codice = "R01", Tipo = "R", Denominazione = "UFFICIO ROMA 1" },
                new Ufficifinanziari { Codice = "V01", Tipo = "V", Denominazione = "UFFICIO ROMA 2" },
                new Ufficifinanziari { Codice = "V02", Tipo = "V", Denominazione = "UFFICIO MILANO" }
            });

            model.TipoFiltro = "V";
            Assert.Equal(new[] { "V01", "V02" }, model.FiltraPerSettore().Cast<Ufficifinanziari>().Select(x => x.Codice));

            model.DescrizioneFiltro = "roma";
            Assert.Equal(new[] { "V01" }, model.FiltraPerDescrizione().Cast<Ufficifinanziari>().Select(x => x.Codice));

            model.TipoFiltro = null;
            Assert.Equal(new[] { "R01", "V01" }, model.FiltraPerSettore().Cast<Ufficifinanziari>().Select(x => x.Codice));
            Assert.Equal(3, model.ListaUffiva.Count);
        }
    }
}
