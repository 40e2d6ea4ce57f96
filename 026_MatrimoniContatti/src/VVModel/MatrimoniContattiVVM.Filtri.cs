/*
 * Part of the contacts view model that handles the list filter dates, the loaded contacts, the
 * contact being edited and the ways into the management page. Each entry point sets
 * ContattoCorrente first and then switches to UCMatrimoniContattiGestione through
 * InfoPage.CambiaPage, using the ListaUC page stack. The two external entry points set
 * swrichiamoesterno. Because of that flag, closing or deleting later shuts the whole
 * "MatrimoniContatti" page instead of going back to the list. GetDateOpzionate gathers the dates a
 * saved contact has on hold in its venue.
 */
using MatrimoniContatti.DataAccess;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using MatrimoniContatti.Model;
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using MessageBox = System.Windows.MessageBox;    

namespace MatrimoniContatti.VVModel
{
    public partial class MatrimoniContattiVVM : ZENRELORModel
    {
        private DateTime? dalladata;

        public DateTime? DallaData
        {
            get { return dalladata; }
            set { dalladata = value;  OnPropertyChanged("DallaData"); }
        }


        private DateTime? alladata;

        public DateTime? AllaData
        {
            get { return alladata; }
            set { alladata = value; OnPropertyChanged("AllaData"); }
        }

        private ObservableCollection<MatrimoniContatti.Model.Contatti> contatti;

        public ObservableCollection<MatrimoniContatti.Model.Contatti> Contatti
        {
            get { return contatti; }
            set { contatti = value; OnPropertyChanged("Contatti"); }
        }

        private MatrimoniContatti.Model.Contatti contattocorrente;

        public MatrimoniContatti.Model.Contatti ContattoCorrente
        {
            get { return contattocorrente; }
            set { contattocorrente = value; OnPropertyChanged("ContattoCorrente"); }
        }

        //  NUOVO  CONTATTO
        internal void NuovoContatto()
        {
            // A new contact has Id 0 until the provider saves it; the contact date starts at the
            // current time.
            ContattoCorrente = new MatrimoniContatti.Model.Contatti();
            ContattoCorrente.DataContatto = DateTime.Now;
            InfoPage.CambiaPage<WPF.PgUC.UCMatrimoniContattiGestione>(ListaUC, this);
        }

        //  MODIFICA CONTATTO
        internal void VaiAContatto(MatrimoniContatti.Model.Contatti contatto)
        {
            ContattoCorrente = contatto;
            // The history is loaded before the page switch, so the management page opens with the
            // state changes of this contact.
            StoricoStati = provider.GetStoriciStato(ContattoCorrente.Id);
            InfoPage.CambiaPage<WPF.PgUC.UCMatrimoniContattiGestione>(ListaUC, this);
        }

        private ObservableCollection<MatrimoniContatti.Model.StrutturaRicettiva> strutturericettive;

        public ObservableCollection<MatrimoniContatti.Model.StrutturaRicettiva> StruttureRicettive
        {
            get { return strutturericettive; }
            set { strutturericettive = value; OnPropertyChanged("StruttureRicettive"); }
        }

        private MatrimoniContatti.Model.StrutturaRicettiva strutturafiltro;

        public MatrimoniContatti.Model.StrutturaRicettiva StrutturaFiltro
        {
            get { return strutturafiltro; }
            set { strutturafiltro = value; OnPropertyChanged("StrutturaFiltro"); }
        }

        private ObservableCollection<Canale> canali;

        public ObservableCollection<Canale> Canali
        {
            get { return canali; }
            set { canali = value; OnPropertyChanged("Canali"); }
        }


        //============================ ESTERNO  ESTERNO  ESTERNO ====================

        private bool swrichiamoesterno = false;

        //NUOVO CONTATTO ESTERNO
        public void NuovoContattoEsterno(DateTime data)
        {
            // Called from outside this module with a wanted date, which becomes the first optional
            // date of a new contact.
            ContattoCorrente = new MatrimoniContatti.Model.Contatti();
            ContattoCorrente.DataContatto = DateTime.Now;
            ContattoCorrente.DataOpzionata1 = data;
            // Set before the page switch, so that closing or deleting later shuts the whole page
            // rather than returning to the contact list.
            swrichiamoesterno = true;
            swModificaStato = true;
            InfoPage.CambiaPage<WPF.PgUC.UCMatrimoniContattiGestione>(ListaUC, this);
        }


        //EVENTO ESTERNO - RICHIAMATO DA EVENTI
        public void EventoEsterno(int id)
        {
            // The contact is loaded by id; if the provider finds none, the page is closed and the
            // method returns before the flag is set.
            ContattoCorrente = provider.GetContatto(id);
            if (ContattoCorrente == null)
            { InfoGlobali.ChiudiPagina("MatrimoniContatti"); return; }
            swrichiamoesterno = true;
            InfoPage.CambiaPage<WPF.PgUC.UCMatrimoniContattiGestione>(ListaUC, this);
        }

        /// <summary>
        /// Returns null for a missing or unsaved contact. Otherwise it returns the provider's dates
        /// for this contact, structure and period.
        /// </summary>
        internal ObservableCollection<DateTime> GetDateOpzionate()
        {
            if (ContattoCorrente == null || ContattoCorrente.Id == 0)
            { return null; }
            // The message appears only when the period is incomplete and all three optional dates
            // are empty. For example, PeriodoDal set, PeriodoAl null and DataOpzionata2 set skips
            // the message and calls the provider with a null PeriodoAl.
            if (ContattoCorrente.PeriodoDal == null || ContattoCorrente.PeriodoAl == null)
                if (ContattoCorrente.DataOpzionata1 == null && ContattoCorrente.DataOpzionata2 == null && ContattoCorrente.DataOpzionata3 == null)
                {            
                    MessageBox.Show("Impostare un periodo corretto");
                    return null;
                }
            return provider.GetDateOpzionate(ContattoCorrente.Id,ContattoCorrente.IdStruttura,ContattoCorrente.PeriodoDal,ContattoCorrente.PeriodoAl);
        }

    }
}
