using System.Runtime.CompilerServices;
using MovimentazioneArticoli.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The article movement report (129): the year chosen moves the end date up to which the
    /// movements are summed. The constructor and the calculation read the database, and the print
    /// opens WPF windows, so the model is made without its constructor and only the rule is tested.
    /// </summary>
    public class MovimentazioneArticoliTests
    {
        [Fact]
        public void Esercizio_porta_la_data_finale_al_31_dicembre_se_e_di_un_altro_anno()
        {
            var model = (MovimentazioneArticoliVVM)RuntimeHelpers.GetUninitializedObject(typeof(MovimentazioneArticoliVVM));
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
