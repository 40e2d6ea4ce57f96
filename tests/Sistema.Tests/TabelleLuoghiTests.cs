using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using DatiProcedura.Model;
using DatiProcedura.VVModel;
using Nazioni.VVModel;
using Zone.VVModel;

namespace Sistema.Tests
{
    /// <summary>
    /// The countries' search (157_Nazioni, "Vai a"), the zones' checks before a save (339_Zone) and
    /// the password rules of the procedure settings (079_DatiProcedura). The view models'
    /// constructors read the database, so they are made without them; no provider is set, so a
    /// check that let a save through would fail.
    /// </summary>
    public class TabelleLuoghiTests
    {
        static T SenzaCostruttore<T>() => (T)RuntimeHelpers.GetUninitializedObject(typeof(T));

        /// <summary>The messages shown from <paramref name="inizio"/> on, under the stub's lock.</summary>
        static string[] MessaggiDa(int inizio)
        {
            lock (System.Windows.MessageBox.Shown)
                return System.Windows.MessageBox.Shown.Skip(inizio).ToArray();
        }

        static int MessaggiFinora()
        {
            lock (System.Windows.MessageBox.Shown)
                return System.Windows.MessageBox.Shown.Count;
        }

        [Fact]
        public void VaiATrovaLaPrimaNazioneCheIniziaColTestoSenzaBadareAlleMaiuscole()
        {
            var model = SenzaCostruttore<NazioniVVM>();
            model.ListaNazioni = new ObservableCollection<Nazioni.Model.Nazioni>
            {
                new Nazioni.Model.Nazioni { CodiceCatastale = "Z110", Descrizione = "FRANCIA" },
                new Nazioni.Model.Nazioni { CodiceCatastale = "Z131", Descrizione = "SPAGNA" },
                new Nazioni.Model.Nazioni { CodiceCatastale = "Z133", Descrizione = "SVIZZERA" },
            };

            model.StringaVaiA = "sv";
            Assert.Equal("Z133", model.GetNazione().CodiceCatastale);

            model.StringaVaiA = "Italia";
            Assert.Null(model.GetNazione());
        }

        [Fact]
        public void ZonaNuovaConCodiceGiaPresenteNonVieneSalvata()
        {
            var model = SenzaCostruttore<ZoneVVM>();
            typeof(ZoneVVM).GetProperty("ListaZone").SetValue(model, new ObservableCollection<Zone.Model.Zone>
            {
                new Zone.Model.Zone { Codice = "N", Descrizione = "Nord" },
            });
            model.ItemCorrente = new Zone.Model.Zone { Codice = "N", Descrizione = "Nord-est" };
            model.NuovoItem = true;
            int inizio = MessaggiFinora();

            model.Aggiorna();

            Assert.Contains("Attenzione! Codice già presente.", MessaggiDa(inizio));
        }

        [Fact]
        public void ZonaSenzaDescrizioneNonEValida()
        {
            var zona = new Zone.Model.Zone { Codice = "N" };

            Assert.Null(zona["Codice"]);
            Assert.True(zona.IsValid);
            Assert.Equal("Campo obbligatorio", zona["Descrizione"]);
            Assert.False(zona.IsValid);
        }

        [Theory]
        // Two kinds of character asked for (upper case, digits), three rules demanded.
        [InlineData(3, "Numero regole definite insufficienti!")]
        // Kinds of character asked for, with no minimum number of rules.
        [InlineData(0, "Non definito numero minimo regole!")]
        public void RegolePasswordIncoerentiNonVengonoSalvate(byte minimoRegole, string messaggio)
        {
            var model = SenzaCostruttore<DatiProceduraVVM>();
            model.ItemCorrente = new Dgprocedura
            {
                PasswordLettereMaiuscole = 1,
                PasswordLettereMinuscole = 0,
                PasswordNumeri = 2,
                PasswordMinimoRegole = minimoRegole,
            };
            int inizio = MessaggiFinora();

            model.Aggiorna();

            Assert.Contains(messaggio, MessaggiDa(inizio));
        }
    }
}
