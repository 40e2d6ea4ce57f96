/*
 * Edits the integrations of the current contract and each integration's profiles. A new
 * integration is asked for by description and saved at once. The profile page is then opened on
 * it, just as when an existing one is chosen. On that page a profile is picked or created, and
 * editing is enabled. It is then saved or deleted through provider, which reloads the profile list
 * and disables editing again. The page's commands are created when the page is shown and disposed
 * when it is left.
 */
using Contratti.Model;
using Connessioni;
using System.ComponentModel;
using Libreria;
using Controlli.Command;
using System.Windows;
using Controlli;

namespace Contratti.VVModel
{   
    public partial class ContrattiVVM : INotifyPropertyChanged
    {
        internal void CaricaIntegrazioni()
        {
            ListaIntegrazioni = provider.CaricaIntegrazioni(ContrattoCorrente.Id);
        }
        internal void AggiungiIntegrazione()
        {
            // The description is limited to 30 characters; cancelling the box creates nothing.
            InputBox inp = new InputBox("Imposta la descrizione", TipoTexbox.Stringa, 30);
            if (!inp.ShowDialog())
                return;
            Integrazioni inte = new Integrazioni();
            inte.IdContratto = ContrattoCorrente.Id;
            inte.Descrizione = inp.Valore.ToString();
            // The integration is written to storage before its page opens, so its Id is available
            // to new profiles.
            if (!provider.AggiornaIntegrazioni(inte))
                return;
            ModificaIntegrazione(inte);
        }
        internal void AggiornaIntegrazioni()
        {
            provider.AggiornaIntegrazioni(IntegrazioneCorrente);
        }
        internal void ModificaIntegrazione(Integrazioni item)
        {
            // A newly opened integration starts with no profile selected and with its own profile
            // list loaded by Id.
            IntegrazioneCorrente = item;
            ProfiloIntegrazioneCorrente = null;
            NuovoItem = false;
            ListaProfiliIntegrazioni = provider.CaricaProfiliIntegrazioni(IntegrazioneCorrente.Id);
            VediPageIntegrazioni();
        }
        public void VediPageIntegrazioni()
        {
            InfoPage.VediPage<UCContrattiIntegrazioniGestione>(ListaUC, this);
            AggiornaProfiliIntegrazioniCommand = new DelegateCommand(o => AggiornaProfiliIntegrazioni(),
                o => AbilitaAggiornaProfiliIntegrazioniCommand());
            CancellaProfiliIntegrazioniCommand = new DelegateCommand(o => CancellaProfiliIntegrazioni(),
                o => AbilitaCancellaProfiliIntegrazioniCommand());
            // Fields stay read-only until ModificaProfiliIntegrazioni or
            // AggiungiProfiliIntegrazioni enables them.
            ProfiloIntegrazioneModificabile = false;
        }
        bool AbilitaAggiornaProfiliIntegrazioniCommand()
        {
            if (ProfiloIntegrazioneCorrente is null)
                return false;
            // Cleared on each evaluation, so Save depends only on the profile's current IsValid.
            ProfiloIntegrazioneCorrente.IsDuplicate = false;
            bool valido = ProfiloIntegrazioneCorrente.IsValid;           
            return valido;
        }
        bool AbilitaCancellaProfiliIntegrazioniCommand()
        {
            if (ControlloProfiliIntegrazioniCommand())
                return true;
            return false;
        }
        bool ControlloProfiliIntegrazioniCommand()
        {
            // A profile with Id 0 is not stored yet, so delete is disabled for it.
            if (ProfiloIntegrazioneCorrente is null)
                return false;
            if (ProfiloIntegrazioneCorrente.Id == 0)
                return false;
            return true;
        }
        void CancellaProfiliIntegrazioni()
        {
            // No is the default button, guarding against an accidental Enter.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // If provider reports failure, selection and edit state are left as they are.
            if (!provider.CancellaProfiliIntegrazioni(ProfiloIntegrazioneCorrente))
                return;
            PulisciProfiliIntegrazioni();
        }
        void AggiornaProfiliIntegrazioni()
        {
            if (!provider.AggiornaProfiliIntegrazioni(ProfiloIntegrazioneCorrente))
                return;
            PulisciProfiliIntegrazioni();
        }
        void PulisciProfiliIntegrazioni()
        {
            // Reload first, then clear selection and editing, so the grid shows stored data with
            // nothing selected.
            ListaProfiliIntegrazioni = provider.CaricaProfiliIntegrazioni(IntegrazioneCorrente.Id);
            ProfiloIntegrazioneCorrente = null;
            ProfiloIntegrazioneModificabile = false;
        }
        internal void EsciPageProfiliIntegrazioniGestione()
        {
            // Disposes the commands created by VediPageIntegrazioni, then reloads through
            // CaricaStrutture before leaving the page.
            AggiornaProfiliIntegrazioniCommand.Dispose();
            CancellaProfiliIntegrazioniCommand.Dispose();
            CaricaStrutture();
            InfoPage.EsciPage(ListaUC);
        }
        internal void ModificaProfiliIntegrazioni(Integrazioniprofili item)
        {
            // The list item itself becomes current and editable.
            ProfiloIntegrazioneCorrente = item;
            ProfiloIntegrazioneModificabile = true;
        }
        internal void AggiungiProfiliIntegrazioni()
        {
            ProfiloIntegrazioneModificabile = true;
            ProfiloIntegrazioneCorrente = new Integrazioniprofili();
            // The new profile is tied to the open integration but is stored only when
            // AggiornaProfiliIntegrazioni runs.
            ProfiloIntegrazioneCorrente.IdIntegrazioni = IntegrazioneCorrente.Id;
        }
        internal void CancellaIntegrazioni()
        {
            // Deletes without asking for confirmation in this method.
            provider.CancellaIntegrazioni(IntegrazioneCorrente);
        }        
    }
}
