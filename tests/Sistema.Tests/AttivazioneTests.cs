using System.Reflection;
using System.Runtime.CompilerServices;
using Attivazione.Model;
using Attivazione.VVModel;

namespace Sistema.Tests
{
    /// <summary>
    /// The activation screen (056_Attivazione): the licensee's required fields, which enable the
    /// Attiva and Rinnovo commands, and Attiva's refusal when no module is ticked. The view model's
    /// constructor reads the database, so it is made without it.
    /// </summary>
    public class AttivazioneTests
    {
        [Fact]
        public void ClienteCompletoEValido()
        {
            var c = new Cliente { RagionprineVane = "ROSSI SRL", LicenzaUso = 123, NrPostazioni = 2, Attivazione = "ABC" };
            Assert.Null(c["RagionprineVane"]);
            Assert.True(c.IsValid);
        }

        [Fact]
        public void CampoMancanteRendeNonValidoTuttoIlCliente()
        {
            var c = new Cliente { RagionprineVane = "ROSSI SRL", LicenzaUso = 0, NrPostazioni = 2, Attivazione = "ABC" };
            // Asked about another field, the record is still checked whole; the message goes only
            // to the field that lacks its value.
            Assert.Null(c["RagionprineVane"]);
            Assert.False(c.IsValid);
            Assert.Equal("Campo obbligatorio", c["LicenzaUso"]);
            c.LicenzaUso = 1;
            c.DataAttivazione = System.DateTime.MinValue;
            Assert.Equal("Campo obbligatorio", c["DataAttivazione"]);
            Assert.False(c.IsValid);
        }

        [Fact]
        public void AttivaSenzaModuliNonSalva()
        {
            var vm = (AttivazioneVVM)RuntimeHelpers.GetUninitializedObject(typeof(AttivazioneVVM));
            vm.ClienteCorrente = new Cliente { ListaModuli = new List<Moduli> { new Moduli { Id = 2, Selezionato = false } } };
            int prima;
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count;
            // The provider is not set: a save attempt would fail on it.
            typeof(AttivazioneVVM).GetMethod("Attiva", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(vm, null);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Nessun modulo selezionato!", System.Windows.MessageBox.Shown.Skip(prima));
        }
    }
}
