using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using RinumerazioneProtocolli.Model;
using RinumerazioneProtocolli.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The renumbering of the VAT protocols (RinumerazioneProtocolliVVM.Rinumera): between the read
    /// and the save of the entries, RinumeraProtocolli gives them their numbers. The screen's
    /// constructor reads the companies from the database, so the model is made without it and the
    /// internal rule is reached by name.
    /// </summary>
    public class RinumerazioneProtocolliTests
    {
        private static readonly MethodInfo rinumeraProtocolli =
            typeof(RinumerazioneProtocolliVVM).GetMethod("RinumeraProtocolli", BindingFlags.NonPublic | BindingFlags.Instance);

        private static RinumerazioneProtocolliVVM Modello(string registro, params Primanota[] registrazioni)
        {
            var model = (RinumerazioneProtocolliVVM)RuntimeHelpers.GetUninitializedObject(typeof(RinumerazioneProtocolliVVM));
            model.RinumeraRegistroIva = registro;
            model.ListaPrimaNota = new ObservableCollection<Primanota>(registrazioni);
            return model;
        }

        private static int Rinumera(RinumerazioneProtocolliVVM model, int partenza)
        {
            return (int)rinumeraProtocolli.Invoke(model, new object[] { partenza - 1 });
        }

        [Fact]
        public void DallaPartenzaSaltandoIProtocolliBloccati()
        {
            var model = Modello("A",
                new Primanota { Id = 1, RegistroIVA = "A", ProtocolloIva = 7 },
                new Primanota { Id = 2, RegistroIVA = "A", ProtocolloIva = 3, swProtocolloBloccato = true },
                new Primanota { Id = 3, RegistroIVA = "A", ProtocolloIva = 9, ProtocolloIvaBis = 2 },
                new Primanota { Id = 4, RegistroIVA = "A", ProtocolloIva = 1 });
            model.swRinumeraBis = true;

            Assert.Equal(5, Rinumera(model, 2));
            Assert.Equal(new int?[] { 2, 3, 4, 5 }, model.ListaPrimaNota.Select(x => x.ProtocolloIva));
            Assert.All(model.ListaPrimaNota, x => Assert.Null(x.ProtocolloIvaBis));
        }

        [Fact]
        public void DalNumeroDelDocumento()
        {
            var model = Modello("V",
                new Primanota { Id = 1, RegistroIVA = "V", NumeroDocumento = "125/A", ProtocolloIvaBis = 1 },
                new Primanota { Id = 2, RegistroIVA = "V", NumeroDocumento = " 0012 " },
                new Primanota { Id = 3, RegistroIVA = "V", NumeroDocumento = "FT9" },
                new Primanota { Id = 4, RegistroIVA = "V", NumeroDocumento = "" });
            model.swRinumeraDocumento = true;

            Assert.Equal(0, Rinumera(model, 1));
            Assert.Equal(new int?[] { 125, 12, 0, 0 }, model.ListaPrimaNota.Select(x => x.ProtocolloIva));
            Assert.Null(model.ListaPrimaNota[0].ProtocolloIvaBis);
        }

        [Fact]
        public void SezionaleUnicoConGliAcquistiInReverseCharge()
        {
            // The purchase's own protocol (3) belongs to another register and takes no number of
            // the sales; its CEE protocol follows the sales' sequence. The bis stays unless cleared.
            var model = Modello("V",
                new Primanota { Id = 1, RegistroIVA = "V", ProtocolloIva = 5, ProtocolloIvaBis = 1 },
                new Primanota { Id = 2, RegistroIVA = "A", sezionaleCee = 1, ProtocolloIva = 3, ProtocolloCEEIva = 9 },
                new Primanota { Id = 3, RegistroIVA = "V", ProtocolloIva = 8 });
            model.swUnicoSezionale = true;

            Assert.Equal(3, Rinumera(model, 1));
            Assert.Equal(new int?[] { 1, 3, 3 }, model.ListaPrimaNota.Select(x => x.ProtocolloIva));
            Assert.Equal(new int?[] { null, 2, null }, model.ListaPrimaNota.Select(x => x.ProtocolloCEEIva));
            Assert.Equal(1, model.ListaPrimaNota[0].ProtocolloIvaBis);
        }
    }
}
