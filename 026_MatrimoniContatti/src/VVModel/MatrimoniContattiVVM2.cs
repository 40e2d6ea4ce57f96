/*
 * Builds the contacts view model and holds its commands and list logic. The constructor loads
 * structures, channels, states, event types and private persons from providers. It puts "all"
 * entries with Id 0 at the top of the filter lists, creates the three commands and runs a first
 * FiltraContatti. ConfermaEvento asks for a date and room, lets the provider create the event and
 * opens it in the events module. FiltraContatti reloads the list and its summary text.
 * ChiudiGestione either closes the whole page, when it was opened from outside, or refreshes the
 * list and goes back to it.
 */
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using MatrimoniContatti.Model;
using MatrimoniContatti.WPF.PgUC;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using MessageBox = System.Windows.MessageBox;    

namespace MatrimoniContatti.VVModel
{
    public partial class MatrimoniContattiVVM : ZENRELORModel
    {
        /// <summary>
        /// The page stack given to InfoPage.CambiaPage on every switch between the list and the
        /// management page.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private MatrimoniContatti.DataAccess.MatrimoniContattiProvider provider;

        private ObservableCollection<GestioneAnagrafica.Model.Anagrafica> listaanagrafica;

        public ObservableCollection<GestioneAnagrafica.Model.Anagrafica> ListaAnagrafica
        {
            get { return listaanagrafica; }
            set { listaanagrafica = value; OnPropertyChanged("ListaAnagrafica"); }
        }

        //============================================

        public MatrimoniContattiVVM(MatrimoniContatti.DataAccess.MatrimoniContattiProvider provider)
        {
            this.provider = provider;

            StruttureRicettive = provider.GetStrutture();

            // With no structures in the archive, the user is told so and the page is asked to
            // close.
            if (StruttureRicettive == null || StruttureRicettive.Count == 0)
            {
                MessageBox.Show("Nessuna struttura ricettiva presente in archivio");
                InfoGlobali.ChiudiPagina("MatrimoniContatti");
            }

            // The Id 0 "TUTTE" entry goes first, so FirstOrDefault picks it as the default
            // structure filter.
            StruttureRicettive.Insert(0, new StrutturaRicettiva() { Id = 0, Descrizione = "TUTTE" });
            StrutturaFiltro = StruttureRicettive.FirstOrDefault();
            Canali = provider.GetCanali();

            
            Stati = provider.CaricaStati();
            // A new collection is built from Stati, so inserting "TUTTI" here leaves Stati without
            // it.
            StatiFiltro = new ObservableCollection<Tabelle>(stati);
            StatiFiltro.Insert(0,new Tabelle() { Id = 0, Descrizione = "TUTTI" });


            TipiEventi = provider.GetTipiEventi();
            // Here the "TUTTI" entry is inserted straight into TipiEventi; TipoEventoFiltro is not
            // set, so it stays null at first.
            TipiEventi.Insert(0, new Tabelle() { Id = 0, Descrizione = "TUTTI" });

            // Contatti has not been loaded yet, so this gives an empty string until FiltraContatti
            // runs below.
            TestoDettaglioContatti = testocontatti(Contatti);

            
            // Only entries with PersonaFisica true are kept, ordered by RagionprineVane.
            ListaAnagrafica = new ObservableCollection<GestioneAnagrafica.Model.Anagrafica>(GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafiche(false).
                                                                                          OrderBy(o => o.RagionprineVane).
                                                                                          Where(x => x.PersonaFisica == true));
            
                AggiornaContattoCommand = new DelegateCommand(o => AggiornaContatto(), o => CanAggiornaContatto());
                CancellaContattoCommand = new DelegateCommand(o => CancellaContatto(), o => CanCancellaContatto());
                ConfermaEventoCommand = new DelegateCommand(o => ConfermaEvento(), o => CanConfermaEvento());

         
            // The first load uses the defaults set above: all structures, no dates and no
            // referente.
            FiltraContatti();

        }


        private string testocontatti(ObservableCollection<Contatti> contatti)
        {
            // Builds a summary such as "Totale contatti 5 di cui A 3, B 2": the total, then each
            // distinct status description with bridator count.
            if (Contatti == null) return string.Empty;            StringBuilder sb = new StringBuilder("Totale contatti " + contatti.Count + " di cui");

            var distinti = Contatti.Select(x => x.DescrizioneStato).Distinct();
            foreach (var item in distinti) 
            { 
                sb.Append(" " + item + " " + Contatti.Count(x => x.DescrizioneStato == item));
                // No separator follows the last distinct description; for example, states A, A, B
                // give " A 2, B 1".
                if (item != distinti.Last())
                    sb.Append(", ");
            } 

            return sb.ToString();
        }

        private bool CanConfermaEvento()
        {
            // Allowed only for a saved contact that has no event yet.
            if (ContattoCorrente == null || ContattoCorrente.Id == 0 || ContattoCorrente.IdEvento != null)
            { return false; }
            return true;
        }

        private void ConfermaEvento()
        {
            if (ContattoCorrente.IdStruttura == null)
            {
                MessageBox.Show("Impostare la struttura in cui si terrà l'evento");
                return;
            }

            DateTime? data = null;
            // The three optional dates become the choices of the date dialog, and the rooms of the
            // contact's structure are loaded for it.
            DateOpzionate = new List<DateTime?> { contattocorrente.DataOpzionata1, contattocorrente.DataOpzionata2, ContattoCorrente.DataOpzionata3 };
            IdSalaScelta = null;
            SaleEvento = provider.GetSaleStruttura(ContattoCorrente.IdStruttura.Value);
            var wpf = new WPFSceltaData(this);
            wpf.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            // The dialog returns null when no date is chosen, which ends the method without saving
            // anything.
            data = wpf.ShowDialog();

            int? idNuovoEvento=null;
            if (data != null)
            {
                var messaggio = System.Windows.MessageBox.Show("Confermi l'evento " + ContattoCorrente.Descrizione +
                                                               " in data " + data.Value.ToString("dd/MM/yyyy"),
                                                              InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (messaggio == MessageBoxResult.Yes)
                {
                    // The provider returns the id of the new event, or null, in which case no
                    // events page is opened.
                    idNuovoEvento = provider.ConfermaEvento(ContattoCorrente, data.Value, IdSalaScelta);
                    if (idNuovoEvento != null)
                    {
                        object myObject = null;
                        var tpeven = MainWindow.GetTabitem("MatrimoniEventi", "EventoCorrente.Id", idNuovoEvento.Value);

                        if (tpeven == null)
                        {
                            myObject = MainWindow.NuovaPagina("MatrimoniEventi", "EventoEsterno", new object[] { idNuovoEvento.Value });
                        }
                        else tpeven.Focus();


                    }
                }

            }

            // The management page closes only after an event was actually created.
            if (idNuovoEvento != null) { ChiudiGestione(); }
        }

        private bool CanAggiornaContatto()
        {
            if (ContattoCorrente == null) return false;
            return true;
        }

        private bool CanCancellaContatto()
        {
            // Only a saved contact can be deleted.
            if (ContattoCorrente == null || ContattoCorrente.Id == 0) return false;
            return true;
        }

        private void AggiornaContatto()
        {
            // Saving needs either a complete period or at least one optional date. For example,
            // PeriodoDal and PeriodoAl both null with DataOpzionata1 set is accepted.
            if (ContattoCorrente.PeriodoDal == null || ContattoCorrente.PeriodoAl == null)
                if (ContattoCorrente.DataOpzionata1 == null && ContattoCorrente.DataOpzionata2 == null && ContattoCorrente.DataOpzionata3 == null)
                {
                    MessageBox.Show("Inserire il periodo dell'evento o le date opzionate");
                    return;
                }
            provider.AggiornaContatto(ContattoCorrente);
        }

        private void CancellaContatto()
        {
            var messaggio = System.Windows.MessageBox.Show("Confermi la cancellazione del contatto?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            if (messaggio == MessageBoxResult.Yes)
            {
                provider.CancellaContatto(ContattoCorrente);
                // After deletion, a page opened from outside is closed entirely; otherwise the
                // list is shown again.
                if (!swrichiamoesterno)
                    ChiudiGestione();
                else InfoGlobali.ChiudiPagina("MatrimoniContatti");
            }            
        }

        internal void FiltraContatti()
        {
            // Reloads the list with every current filter value, then rebuilds the summary text
            // from the new list.
            Contatti = provider.GetContatti(StrutturaFiltro, DallaData, AllaData, ReferenteFiltro, Stati, TipoEventoFiltro, swDataEvento, StatoPrecedenteFiltro);
            TestoDettaglioContatti = testocontatti(Contatti);
        }

        internal void ChiudiGestione()
        {
            // A page opened through an external entry point is closed; otherwise the list is
            // refreshed and shown again.
            if (swrichiamoesterno) InfoGlobali.ChiudiPagina("MatrimoniContatti");
            else
            {
                FiltraContatti();
                InfoPage.CambiaPage<UCMatrimoniContatti>(ListaUC, this);
            }
        }
    }
}
