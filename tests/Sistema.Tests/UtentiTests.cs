using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using Utenti.VVModel;
using Utente = Utenti.Model.Utenti;

namespace Sistema.Tests
{
    /// <summary>
    /// The users (224_Utenti): the checks that keep a user with no code, no description or a code
    /// already taken from being saved (Aggiorna). The view model's constructor reads the users from
    /// the database, so it is made without it.
    /// </summary>
    public class UtentiTests
    {
        [Fact]
        public void CodiceGiaUsatoDaAltroUtenteNonVieneSalvato()
        {
            var model = (UtentiVVM)RuntimeHelpers.GetUninitializedObject(typeof(UtentiVVM));
            model.ListaUtenti = new ObservableCollection<Utente> { new Utente { Id = 3, Codice = "ROSSI", Descrizione = "Mario Rossi" } };
            model.UtenteCorrente = new Utente { Id = 0, Codice = "ROSSI", Descrizione = "Altro Rossi", NuovoUtente = true };
            int prima;
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count;

            // No provider is set: a save would fail, so the check must stop it first.
            model.Aggiorna();

            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Utente già presente!", System.Windows.MessageBox.Shown.Skip(prima));
        }

        [Fact]
        public void CampiObbligatoriEChiaveDuplicata()
        {
            var utente = new Utente { Codice = "", Descrizione = "Mario Rossi" };
            Assert.Equal("Campo obbligatorio", utente["Codice"]);
            Assert.False(utente.IsValid);
            utente.IsDuplicate = true;
            Assert.Equal("Chiave duplicata", utente["Codice"]);

            utente = new Utente { Codice = "ROSSI", Descrizione = null };
            Assert.Null(utente["Codice"]);
            Assert.False(utente.IsValid);
            Assert.Equal("Campo obbligatorio", utente["Descrizione"]);

            utente.Descrizione = "Mario Rossi";
            Assert.Null(utente["Descrizione"]);
            Assert.True(utente.IsValid);
        }
    }
}
