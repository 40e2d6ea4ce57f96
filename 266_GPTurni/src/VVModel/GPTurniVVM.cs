/*
 * Drives the shift screens: it holds the shift list, the shift being edited and its selected
 * detail row, and turns button commands into calls on GPTurniProvider. Screens are shown and left
 * through the ListaUC stack, which the hosting page must set before any screen is opened or
 * closed. Saving needs Codice and Descrizione, while deleting a shift or adding rows needs a saved
 * shift with a non-zero Id. Detail rows change only in memory until AggiornaGPTurni writes the
 * whole shift back.
 */
using Controlli;
using Controlli.Command;
using GPTurni.DataAccess;
using GPTurni.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace GPTurni.VVModel
{
    public class GPTurniVVM : ZENRELORModel
    {

        //DELEGATE
        public Controlli.PannelloBottoni Pannello { get; set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        /// <summary>
        /// COMANDI
        /// </summary>
        public DelegateCommand NuovoGPTurniCommand { get; private set; }
        public DelegateCommand AggiornaGPTurniCommand { get; private set; }
        public DelegateCommand CancellaGPTurniCommand { get; private set; }
        public DelegateCommand AggiungiRigoCommand { get; private set; }




        /// <summary>
        /// Stack of open screens, set by the hosting page; it stays null until then.
        /// </summary>
        public Stack<UserControl> ListaUC;



        private ObservableCollection<GPTurni.Model.GPTurni> listagpgpturni;

        /// <summary>
        /// The shift being edited; NuovoGPTurni replaces it with an empty shift, and every Can
        /// method reads it.
        /// </summary>
        private GPTurni.Model.GPTurni gpturnicorrente;
        public GPTurni.Model.GPTurni GPTurniCorrente
        {
            set
            {

                gpturnicorrente = value;
                OnPropertyChanged("GPTurniCorrente");

            }
            get
            {
                return gpturnicorrente;
            }
        }

        /// <summary>
        /// The detail row selected in the edit screen; CancellaRigo removes this row.
        /// </summary>
        private GPTurni.Model.GPTurni gpturnidettagliocorrente;
        public GPTurni.Model.GPTurni GPTurniDettaglioCorrente
        {
            set
            {

                gpturnidettagliocorrente = value;
                OnPropertyChanged("GPTurniDettaglioCorrente");

            }
            get
            {
                return gpturnidettagliocorrente;
            }
        }

        /// <summary>
        /// 
        /// Listagpgpturni
        /// 
        /// 
        /// </summary>
        public ObservableCollection<GPTurni.Model.GPTurni> ListaGPTurni
        {
            set
            {
                listagpgpturni = value;
                OnPropertyChanged("ListaGPTurni");

            }
            get
            {
                return listagpgpturni;
            }
        }

        private ObservableCollection<GPTurni.Model.Gpcodiciorario> listacodiciorario;
        public ObservableCollection<GPTurni.Model.Gpcodiciorario> ListaCodiciOrario
        {
            set
            {
                listacodiciorario = value;
                OnPropertyChanged("ListaCodiciOrario");

            }
            get
            {
                return listacodiciorario;
            }
        }




        private GPTurniProvider provider;

        /// <summary>
        /// The time-code list is read once here and never reloaded, while the shift list is
        /// reloaded by CaricaListaGPTurni.
        /// </summary>
        public GPTurniVVM(GPTurniProvider provider)
        {
            this.provider = provider;

            // comandi
            NuovoGPTurniCommand = new DelegateCommand(o => NuovoGPTurni(), o => true);
            AggiungiRigoCommand = new DelegateCommand(o => AggiungiRigo(), o => CanAggiungiRigo());
            AggiornaGPTurniCommand = new DelegateCommand(o => AggiornaGPTurni(), o => CanAggiornaGPTurni());
            CancellaGPTurniCommand = new DelegateCommand(o => CancellaGPTurni(), o => CanCancellaGPTurni());

            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);

            ListaCodiciOrario = this.provider.GetListaGPCodiciOrario();

        }

        /// <summary>
        /// CaricaListaGPTurni
        /// </summary>
        public void CaricaListaGPTurni()
        {

            // Replaces the whole collection with a fresh query, so any unsaved edits held in the
            // old list objects are dropped.
            ListaGPTurni = provider.GetListaGPTurni();
        }

        public void VediPageUCGPTurni()
        {
            // Passes this view model along with the stack, so the edit screen works on the same
            // GPTurniCorrente as the list.
            InfoPage.VediPage<UCGPTurni>(ListaUC, this);
        }

        /// <summary>
        /// Nuovo GPTurni
        /// </summary>
        private void NuovoGPTurni()
        {


            // A new shift has Id 0 and an empty detail list, so rows cannot be added and it cannot
            // be deleted until it is saved.
            GPTurniCorrente = new GPTurni.Model.GPTurni();
            GPTurniCorrente.ListaTurniDettaglio = new ObservableCollection<GPTurni.Model.GPTurni>();

            VediPageUCGPTurni();
        }

        /// <summary>
        /// AggiornaGPTurni
        /// </summary>
        /// <returns></returns>
        private bool CanAggiornaGPTurni()
        {
            if (GPTurniCorrente == null)
                return false;
            // Whitespace-only text passes this check, because only null and empty strings are
            // rejected.
            return !string.IsNullOrEmpty(GPTurniCorrente.Codice) && !string.IsNullOrEmpty(GPTurniCorrente.Descrizione);

        }

        /// <summary>
        /// AggiornaGPTurni
        /// </summary>
        private void AggiornaGPTurni()
        {
            provider.AggiornaGPTurni(GPTurniCorrente);
        }


        /// <summary>
        /// CancellaGPTurni
        /// </summary>
        /// <returns></returns>
        private bool CanCancellaGPTurni()
        {
            if (GPTurniCorrente == null)
                return false;
            // An Id of 0 marks a shift that was never saved, so there is nothing to delete.
            return !FunzioniNumeriche.IsNullOrZero(GPTurniCorrente.Id);
        }
        /// <summary>
        /// CancellaGPTurni
        /// </summary>
        private void CancellaGPTurni()
        {


            // No is the default button, so pressing Enter keeps the shift.
            MessageBoxResult result = MessageBox.Show("Confermi la cancellazione del turno?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
            if (result == MessageBoxResult.No)
                return;
            provider.CancellaGPTurni(GPTurniCorrente);
            // After deleting, the edit screen is left instead of still showing a shift that no
            // longer exists.
            Esci();
        }

        /// <summary>
        /// AggiungiRigo
        /// </summary>
        /// <returns></returns>
        private bool CanAggiungiRigo()
        {
            if (GPTurniCorrente == null)
                return false;
            // New rows take the header's Id as IdGPTurni, so the shift must be saved first.
            return !FunzioniNumeriche.IsNullOrZero(GPTurniCorrente.Id);

        }
        /// <summary>
        /// AggiungiRigo
        /// </summary>
        private void AggiungiRigo()
        {

            // The next position is the count plus one; for example, three rows give Rigo 4.
            // Because Rigo is a byte, the cast wraps after 255 in the default unchecked context.
            int _rigo = GPTurniCorrente.ListaTurniDettaglio.Count() + 1;

            // The row exists only in memory until AggiornaGPTurni saves the shift.
            GPTurniCorrente.ListaTurniDettaglio.Add(

                new GPTurni.Model.GPTurni
                {
                    IdGPTurni = GPTurniCorrente.Id,
                    Rigo = (byte?)_rigo
                }

                );

        }

        public void CancellaRigo()
        {
            MessageBoxResult result = MessageBox.Show("Confermi la cancellazione del rigo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
            if (result == MessageBoxResult.No)
                return;
            // If the selected row is not in the list, Remove changes nothing, but the renumbering
            // below still runs.
            GPTurniCorrente.ListaTurniDettaglio.Remove(GPTurniDettaglioCorrente);

            // The remaining rows are renumbered from 1 in list order; for example, removing row 2
            // of 4 leaves rows 1, 2 and 3.
            int _rigo = 1;
            //Mettere a terra i prgressivi
            foreach (GPTurni.Model.GPTurni item in GPTurniCorrente.ListaTurniDettaglio)
            {
                item.Rigo = (byte)_rigo;
                _rigo++;
            }
        }

        /// <summary>
        /// Esci
        /// </summary>
        public void Esci()
        {

            // ListaUC must still hold a screen after leaving, because Peek throws on an empty
            // stack.
            InfoPage.EsciPage(ListaUC);
            UserControl ucc = (UserControl)ListaUC.Peek();


        }
        /// <summary>
        /// ChiudiPage
        /// </summary>
        private void ChiudiPage()
        {

            // Closes the whole module page by its name, unlike Esci, which leaves only the current
            // screen.
            InfoGlobali.ChiudiPagina("GPTurni");


        }

    }

}
