using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using SediEnti.DataAccess;
using Sede = SediEnti.Model.SediEnti;

namespace Paghe.Tests
{
    /// <summary>
    /// The offices of the public bodies (044): the Filtra and Vai a searches, which keep to the body
    /// chosen last.
    /// </summary>
    public class SediEntiTests
    {
        private static SediEntiProvider Provider()
        {
            // The constructor reads the offices from SQL Server; the list is set as it would read it.
            var p = (SediEntiProvider)RuntimeHelpers.GetUninitializedObject(typeof(SediEntiProvider));
            typeof(SediEntiProvider).GetField("listaSediEnti", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(p, new ObservableCollection<Sede>
            {
                new Sede { CodiceEnte = "01", Codice = "0120", Descrizione = "BOLOGNA", DescrizioneComune = "BOLOGNA" },
                new Sede { CodiceEnte = "01", Codice = "0121", Descrizione = "IMOLA" },
                new Sede { CodiceEnte = "02", Codice = "0120", Descrizione = "BOLOGNA NORD", DescrizioneComune = "BOLOGNA" },
            });
            return p;
        }

        [Fact]
        public void FiltraEGetSede_SearchTheBodyChosenLast()
        {
            var p = Provider();
            Assert.Equal(2, p.GetSediEnti("01").Count);

            Assert.Equal(new[] { "BOLOGNA", "IMOLA" }, p.FiltraSedi("012", "Codice").Select(x => x.Descrizione));
            Assert.Single(p.FiltraSedi("BOLOGNA", "Comune"));
            Assert.Equal("IMOLA", p.GetSede("0121", "Codice").Descrizione);
            Assert.Null(p.GetSede("012", "Codice"));

            p.GetSediEnti();
            Assert.Equal(2, p.FiltraSedi("BOLOGNA", "Comune").Count);
        }
    }
}
