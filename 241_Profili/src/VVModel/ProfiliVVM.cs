/*
 * Drives the profile screens. It loads profiles from ProfiliProvider, holds the profile being
 * edited in ProfiloCorrente, and exposes save and delete commands whose enablement depends on that
 * profile. Views call Aggiungi or VediPageProfili to push the editor onto ListaUC. A successful
 * save or delete, or leaving the editor, reloads the list and pops back. PropertyChanged lets
 * bound controls follow ListaProfili, ProfiloCorrente and swModuloMagazzino.
 */
using Libreria;
using Controlli.Command;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using Profili.Model;
using Profili.DataAccess;


namespace Profili.VVModel
{
    public class ProfiliVVM : INotifyPropertyChanged
    {
        #region Proprieta
        /// <summary>
        /// Page1 creates this stack, and InfoPage pushes and pops the visible user controls on it.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;
        private ProfiliProvider provider;
        public ObservableCollection<Profili.Model.Profili> listaProfili;
        private Visibility swmodulomagazzino;
        #endregion

        #region Delegate
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        #endregion

        #region Eventi
        public event PropertyChangedEventHandler PropertyChanged;
        #endregion

        #region ProprietaPubliche
        public ObservableCollection<Profili.Model.Profili> ListaProfili
        {
            get { return listaProfili; }
            set { listaProfili = value; this.OnPropertyChanged("ListaProfili"); }
        }
        public Visibility swModuloMagazzino
        {
            get { return swmodulomagazzino; }
            set { swmodulomagazzino = value; this.OnPropertyChanged("swModuloMagazzino"); }
        }
        #endregion

        public ProfiliVVM(ProfiliProvider provider)
        {
            this.provider = provider;
            // The list is loaded before the commands exist; ProfiloCorrente stays null until
            // something assigns it.
            ListaProfili = this.provider.GetProfili();

            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
        }

        private bool AbilitaAggiornaCommand()
        {
            // With no current profile the command stays enabled; otherwise it follows the IsValid
            // flag set by the profile's validation indexer.
            if(this.ProfiloCorrente == null) 
                return true;
            else
                return ProfiloCorrente.IsValid;
        }
        private bool AbilitaCancellaCommand()
        {
            // Delete also needs ControlloCommand to pass; with no current profile it is enabled,
            // like save.
            if (this.ProfiloCorrente == null) 
                return true;
            else if (ProfiloCorrente.IsValid && ControlloCommand())
                return true;
            else
                return false;
        }
        private bool ControlloCommand()
        {
            // A profile flagged Utenti cannot be deleted, and neither can one with Id 0, which is
            // the Id of a new profile from Aggiungi.
            if (ProfiloCorrente.Utenti || ProfiloCorrente.Id == 0)
                return false;
            else
                return true;
        }

        private Profili.Model.Profili profiloCorrente;
        public Profili.Model.Profili ProfiloCorrente
        {
            get { return profiloCorrente; }
            set { profiloCorrente = value; this.OnPropertyChanged("ProfiloCorrente"); }
        }

        public void VediPageProfili()
        {
            InfoPage.VediPage<UCProfili>(ListaUC, this);
        }

        public void EsciPageProfili()
        {
            // The list is reloaded before popping so it shows the provider's current data, and the
            // setter notifies the bindings.
            ListaProfili = provider.GetProfili();
            InfoPage.EsciPage(ListaUC);
        }

        public void Aggiungi()
        {
            ProfiloCorrente = new Profili.Model.Profili();
            ProfiloCorrente.ListaModuli = provider.GetModuliProfili();
            // The first module becomes the default. FirstOrDefault gives null on an empty list, so
            // the provider must return at least one module.
            ProfiloCorrente.IdModuloPredefinito = ProfiloCorrente.ListaModuli.FirstOrDefault().Moduli.Id;
            VediPageProfili();
        }
        public void Aggiorna()
        {
            // A false result from the provider leaves the editor open with the profile unchanged.
            if (!provider.Aggiorna(ProfiloCorrente))
                return;

            EsciPageProfili();
        }
        public void Cancella()
        {
            // No is the default answer; answering No leaves everything unchanged.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (!provider.Cancella(ProfiloCorrente))
                return;

            EsciPageProfili();
        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

    }
}
