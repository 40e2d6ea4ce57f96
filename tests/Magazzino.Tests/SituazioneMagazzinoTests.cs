using System.Runtime.CompilerServices;
using SituazioneMagazzino.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The warehouse situation report (204): the year chosen moves the end date up to which the
    /// stock is worked out. The constructor reads the database, so the model is made without it;
    /// the print itself reads the database and names WPF windows, so it gets no test here.
    /// </summary>
    public class SituazioneMagazzinoTests
    {
        [Fact]
        public void Esercizio_porta_la_data_finale_al_31_dicembre_se_e_di_un_altro_anno()
        {
            var model = (SituazioneMagazzinoVVM)RuntimeHelpers.GetUninitializedObject(typeof(SituazioneMagazzinoVVM));
            model.StampaDataFine = new DateTime(2023, 6, 30);
            model.StampaEsercizio = 2024;
            Assert.Equal(new DateTime(2024, 12, 31), model.StampaDataFine);

            // A date already in the year stays, and zero leaves the date as it is.
            model.StampaDataFine = new DateTime(2024, 3, 15);
            model.StampaEsercizio = 2024;
            Assert.Equal(new DateTime(2024, 3, 15), model.StampaDataFine);
            model.StampaEsercizio = 0;
            Assert.Equal(new DateTime(2024, 3, 15), model.StampaDataFine);
        }
    }
}
