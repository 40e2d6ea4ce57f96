using System.Linq;
using System.Runtime.CompilerServices;
using AbilitazioneSoftware.VVModel;

namespace Sistema.Tests
{
    /// <summary>
    /// The software activation (308_AbilitazioneSoftware): the web activation asks the service only
    /// with a licence number and a year from 2012 to 2099. The view model's constructor reads the
    /// customer from the database, so it is made without it; no customer and no provider are set,
    /// so a call past the checks would fail.
    /// </summary>
    public class AbilitazioneSoftwareTests
    {
        [Fact]
        public void AttivazioneSenzaLicenzaOAnnoFuoriIntervalloSiFerma()
        {
            var model = (AbilitazioneSoftwareVVM)RuntimeHelpers.GetUninitializedObject(typeof(AbilitazioneSoftwareVVM));
            int prima;
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count;

            model.AnnoAttivazione = 2025;
            model.AttivazioneWeb("");
            model.AnnoAttivazione = 2011;
            model.AttivazioneWeb("1234");
            model.AnnoAttivazione = 2100;
            model.AttivazioneWeb("1234");

            lock (System.Windows.MessageBox.Shown)
            {
                var mostrati = System.Windows.MessageBox.Shown.Skip(prima).ToList();
                Assert.Contains("Per l'attivazione è necessario conoscere il numero di licenza d'uso", mostrati);
                Assert.Equal(2, mostrati.Count(m => m == "Per l'attivazione/rinnovo è necessario impostare un anno"));
            }
        }
    }
}
