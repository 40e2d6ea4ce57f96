/*
 * Connects the activation form to the provider by exposing the provider's Cliente and two
 * commands. Attiva saves the edited licensee and modules through
 * AttivazioneProvider.AggiornaCliente. Rinnovo moves this year's expiry dates forward in memory
 * only, so renewed dates reach the database on the next Attiva. Both commands read the IsValid
 * flag as Cliente's validation indexer last set it.
 */
using Attivazione.DataAccess;
using Attivazione.Model;
using Controlli.Command;
using System;
using System.ComponentModel;
using System.Windows;

namespace Attivazione.VVModel
{
    /// <summary>
    /// Screen state for one licensee; both commands are enabled only while the current Cliente
    /// passes bridator validation.
    /// </summary>
    public class AttivazioneVVM: INotifyPropertyChanged
    {
        private AttivazioneProvider provider;
        private Cliente clientecorrente;


        public DelegateCommand AttivaCommand { get; private set; }
        public DelegateCommand RinnovoCommand { get; private set; }

        public event PropertyChangedEventHandler PropertyChanged;

        public Cliente ClienteCorrente
        {
            get
            {
                return clientecorrente;
            }
            set
            {
                
                clientecorrente = value;
                OnPropertyChanged("ClienteCorrente");
                
            }

        }
        

        public AttivazioneVVM(AttivazioneProvider provider)
        {
            this.provider = provider;
            ClienteCorrente = this.provider.GetClienteCorrente();
           
            // The can-execute checks only see IsValid as the indexer last left it, so the commands
            // follow the fields once binding validation has run.
            AttivaCommand = new DelegateCommand(o => Attiva(), o => AbilitaAttivaCommand());
            RinnovoCommand = new DelegateCommand(o => Rinnovo(), o => AbilitaRinnovoCommand());
         
        }

        bool AbilitaAttivaCommand()
        {
            return ClienteCorrente.IsValid;
        }

        bool AbilitaRinnovoCommand()
        {
            return ClienteCorrente.IsValid;
        }
        

        private void Attiva()
        {
            bool trovato = false;
            // Saving needs at least one ticked module. Unticked ones are still passed to
            // AggiornaCliente, which strips their profile links.
            foreach (var item in ClienteCorrente.ListaModuli)
            {
                if (item.Selezionato)
                {
                    trovato = true;
                    break;
                }
            }

            if (!trovato)
            {
                MessageBox.Show("Nessun modulo selezionato!", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }

            bool ret = provider.AggiornaCliente(ClienteCorrente);

            if (ret)
            {
                Libreria.HardDriveInfo hd = new Libreria.HardDriveInfo();
                // After a successful save, the HardDriveInfo value Esatto is put on the clipboard
                // and compared with the activation code HardDriveInfo itself reports. A message is
                // shown when they differ, but the save is not undone.
                Clipboard.SetText(hd.Esatto);

                if (hd.ClienteCorrente.Attivazione != hd.Esatto)
                {
                    MessageBox.Show("Attivazione incorretta", Libreria.InfoGlobali.TitoloMessaggio);
                }
            }
        }

        private void Rinnovo()
        {
            // Only modules expiring on 28 February of the current year move to the same day next
            // year. Other dates, including null and earlier years, are left alone, and nothing is
            // saved here.
            DateTime dt_nuova = new DateTime(DateTime.Now.Year + 1, 2, 28);
            DateTime dt_corrente = new DateTime(DateTime.Now.Year, 2, 28);

            foreach (var item in ClienteCorrente.ListaModuli)
            {
                if (item.DataScadenza == dt_corrente)
                {
                    item.DataScadenza = dt_nuova;
                }
            }
            Libreria.HardDriveInfo hd = new Libreria.HardDriveInfo();
            Clipboard.SetText(hd.Esatto); ;
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
