using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using EsportaWeb.Model;
using EsportaWeb.VVModel;

namespace Sistema.Tests
{
    /// <summary>
    /// The web export (217_EsportaWeb): the rule that enables export and import, the password
    /// given to the portal's new accounts, and the download dates of the downloads report. The
    /// view model's constructor reads the database, so it is made without it.
    /// </summary>
    public class EsportaWebTests
    {
        private static EsportaWebVVM Modello(params bool[] daesportare)
        {
            var model = (EsportaWebVVM)RuntimeHelpers.GetUninitializedObject(typeof(EsportaWebVVM));
            if (daesportare.Length > 0)
                model.ListaAziende = new ObservableCollection<Azienda>(daesportare.Select((d, i) => new Azienda { Id = i + 1, DaEsportare = d }));
            return model;
        }

        [Fact]
        public void EsportazioneAbilitataSoloConAziendeSelezionate()
        {
            Assert.False(Modello().AbilitaEsportaCommand());
            Assert.False(Modello(false, false).AbilitaEsportaCommand());
            Assert.True(Modello(false, true).AbilitaEsportaCommand());
        }

        [Fact]
        public void PasswordGenerataHaSediciCaratteriDiOgniGruppo()
        {
            var model = Modello();
            for (int i = 0; i < 20; i++)
            {
                string pwd = model.GeneraPWD();
                Assert.Equal(16, pwd.Length);
                Assert.Contains(pwd, char.IsLower);
                Assert.Contains(pwd, char.IsUpper);
                Assert.Contains(pwd, char.IsDigit);
                Assert.Contains(pwd, c => "!@£$%^*()#€".Contains(c));
            }
        }

        [Fact]
        public void DataDiScaricoNelReportDownload()
        {
            var dato = new DatiDownload { DataPubblicazione = new System.DateTime(2024, 3, 1, 18, 30, 59) };
            Assert.Equal("NON SCARICATO", dato.Scaricatoil);
            dato.DataDownload = new System.DateTime(2024, 3, 5, 9, 7, 45);
            Assert.Equal("05/03/2024 alle ore 09:07", dato.Scaricatoil);
            Assert.Equal("01/03/2024 alle ore 18:30", dato.Pubblicatoil);
        }
    }
}
