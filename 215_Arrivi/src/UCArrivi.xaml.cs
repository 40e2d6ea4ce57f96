/*
 * Shows the day's arrivals list bound to a shared ArriviVVM and turns buttons, double-clicks and a
 * context menu into calls on that model. The first grid column is kept at zero width until
 * btnMultipli_Click widens it, and its flags (swSelezionato) decide whether Checkin handles
 * several reservations or only the selected row. Check-in and precheck-in stop early when nothing
 * is selected or swModuloAttivo is false. Before any guest entry, Checkin compares the first
 * detail row's arrival date with the hotel working date (DataLavoro). Which controls appear
 * depends on InfoGlobali.LicenzaUso.
 */
using Arrivi.Model;
using Arrivi.VVModel;
using GestioneAnagrafica;
using Libreria;
using Main;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using static System.Net.WebRequestMethods;

namespace Arrivi
{
    /// <summary>
    /// Logica di interazione per UCArrivi.xaml
    /// </summary>
    public partial class UCArrivi : UserControl
    {
        /// <summary>
        /// Set once by the constructor; every handler reads it without a null check.
        /// </summary>
        private VVModel.ArriviVVM model = null;
        /// <summary>
        /// Replaced with a new menu on each right click, so this first instance stays empty until
        /// then.
        /// </summary>
        private ContextMenu contextmenu = new ContextMenu();

        public UCArrivi(VVModel.ArriviVVM model)
        {
            InitializeComponent();
            
            this.model = model;
            this.DataContext = model;
            this.listView1.ContextMenu = contextmenu;
            
            InfoPage.ImpostaDimensioniSchermo(this);

            // Nasconde la copia
            ((listView1.View as GridView).Columns[0]).Width = 0;
            // For any other licence value, the Importo column is removed from the grid entirely
            // rather than given zero width.
            if (InfoGlobali.LicenzaUso != "877")
            {
                // La colonna importo resta visibile solo con la licenza 877
                GridView gv = listView1.View as GridView;
                GridViewColumn gvc = gv.Columns.FirstOrDefault(x => x.Header.ToString() == "Importo");
                gv.Columns.Remove(gvc);
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Arrivi");
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Checkin();
        }

        /// <summary>
        /// Reservations with more than one room skip precheck-in and go straight to guest entry.
        /// Single-room ones get their rooms collected from every detail row before the model's
        /// PreCheckin runs.
        /// </summary>
        private void Precheckin()
        {
            if (listView1.SelectedItem == null)
                return;
            if(!model.swModuloAttivo)
                return;

            Model.Prenotazioni pren = (Model.Prenotazioni)listView1.SelectedItem;
            if (pren.TotaleCamere > 1)
            {
                model.EntrataOspiti(pren);
            }
            else
            {
                model.PrenotazioneCorrente = pren;
                model.ListaCamereArrivo = new System.Collections.ObjectModel.ObservableCollection<Arrivi.Model.Prenotazionirisorse>();

                // Each pass builds a fresh collection from the previous one plus this detail's
                // rooms. Details holding 1 and 2 rooms give 3 entries, in detail order.
                foreach (Prenotazionidettaglio prendet in model.PrenotazioneCorrente.ListaDettaglio)
                    model.ListaCamereArrivo = new System.Collections.ObjectModel.ObservableCollection<Arrivi.Model.Prenotazionirisorse>(model.ListaCamereArrivo.Concat(prendet.ListaCamere));

                model.PreCheckin();
            }

        }

        /// <summary>
        /// Takes the batch path only when more than one reservation is flagged. With exactly one
        /// flag it still uses listView1.SelectedItem, which need not be the flagged row.
        /// </summary>
        private void Checkin()
        {
            if (listView1.SelectedItem == null)
                return;
            if (!model.swModuloAttivo)
                return;
            
            // Multicheck-in
            if(model.ListaPrenotazioni.Where(z => z.swSelezionato == true).Count() > 1)
            {
                foreach (Model.Prenotazioni prenot in model.ListaPrenotazioni.Where(z => z.swSelezionato == true))
                {
                    {
                        // Every flagged reservation is checked before anything changes, so one
                        // lock or bad date cancels the whole batch.
                        Libreria.StatoLock sl = Libreria.Lock.IsLocked("Prenotazioni", prenot.Id);
                        if (sl == Libreria.StatoLock.Locked || sl == Libreria.StatoLock.MyLock)
                        {
                            // MyLock asks the user to close that reservation first; any other
                            // locked state shows the lock details from Lock.InfoLock.
                            if (sl == Libreria.StatoLock.MyLock)
                                MessageBox.Show("Attenzione bisogna chiudere prima la prenotazione interessata.", Libreria.InfoGlobali.TitoloMessaggio);
                            else
                                MessageBox.Show(Libreria.Lock.InfoLock(), Libreria.InfoGlobali.TitoloMessaggio);
                            return;
                        }
                        // Only the first detail row's arrival date is compared, and a reservation
                        // with no details passes unchecked. The message includes Progressivo to
                        // name the reservation that failed.
                        if (prenot.ListaDettaglio.FirstOrDefault() != null)
                        {
                            if (prenot.ListaDettaglio.First().DataArrivo != model.DatiGeneraliHotel.DataLavoro)
                            {
                                MessageBox.Show("Data arrivo incorretta!" + Environment.NewLine + "Prenotazione n." + prenot.Progressivo.ToString(), Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                return;
                            }
                        }
                    }
                }
                // A false result ends the batch before the user is asked to confirm.
                if (!model.EntrataOspitiMultipli())
                    return;

                // Yes is the default button; only an explicit No cancels.
                if (MessageBox.Show("Confermi l'entrata delle prenotazioni selezionate?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                model.EntrataOspitiMultipliCamere();
                // Reloads the list so reservations just checked in reflect their new state.
                model.GetPrenotazioni();
            }
            else
            {
                Model.Prenotazioni pren = (Model.Prenotazioni)listView1.SelectedItem;
                if (pren.ListaDettaglio.FirstOrDefault() != null)
                {
                    if (pren.ListaDettaglio.First().DataArrivo != model.DatiGeneraliHotel.DataLavoro)
                    {
                        MessageBox.Show("Data arrivo incorretta!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                        return;
                    }
                }
                // The single path asks for no confirmation and does not reload the list here.
                model.EntrataOspiti(pren);
            }
        }

        private void btnFiltra_Click(object sender, RoutedEventArgs e)
        {
            model.GetPrenotazioni();
        }

        private void btnPassanti_Click(object sender, RoutedEventArgs e)
        {
            // Blocked when the module is inactive; the empty string is passed as the argument.
            if (!model.swModuloAttivo)
                return;
            model.GestionePassanti("");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The print gets no current reservation when nothing or several rows are selected.
            // PrenotazioneCorrente is set before the list is reloaded and printed.
            if (listView1.SelectedItem == null || listView1.SelectedItems.Count > 1)
            {
                model.PrenotazioneCorrente = null;
            }
            else
            {
                model.PrenotazioneCorrente = listView1.SelectedItem as Model.Prenotazioni;
            }

            model.GetPrenotazioni();
            model.ArriviStampa();
        }

        private void btnSchede_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneSchedeArrivo();
        }

        private void btnAnnullamento_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneAnnullamentoArrivi();
        }

        /// <summary>
        /// Guarded by a password dialog with the "DATACASSA" key, then two date prompts. Any
        /// cancel, empty value or invalid range returns silently.
        /// </summary>
        private void btnAssegnazione_Click(object sender, RoutedEventArgs e)
        {
            WPFInputPassword inputpwd = new WPFInputPassword("", "DATACASSA");
            inputpwd.ShowDialog();
            if (inputpwd.DialogResult == null || inputpwd.DialogResult == false)
                return;
            Controlli.InputBox input = new Controlli.InputBox("Dalla data", Controlli.TipoTexbox.Date);
            input.ShowDialog();
            if (input.DialogResult == false || input.Valore == null || FunzioniNumeriche.IsNullOrZero(input.ValoreData))
                return;
            DateTime dallaData = input.ValoreData;
            input = new Controlli.InputBox("Alla data", Controlli.TipoTexbox.Date);
            input.ShowDialog();
            if (input.DialogResult == false || input.Valore == null || FunzioniNumeriche.IsNullOrZero(input.ValoreData))
                return;
            DateTime allaData = input.ValoreData;
            // The range must start strictly after the working date and must not end before it
            // starts. With DataLavoro on the 10th, a start on the 10th is refused and a start on
            // the 11th is accepted.
            if (allaData < dallaData || dallaData <= model.DatiGeneraliHotel.DataLavoro)
                return;
            // No is the default button here, so only an explicit Yes deletes the assignments.
            if (MessageBox.Show("Confermi la cancellazione dell'assegnazione delle prenotazioni dal " + dallaData.ToShortDateString() + " al " + allaData.ToShortDateString(), Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
 
            model.CancellaAssegnazione(dallaData, allaData);
        }

        private void btnRecupero_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneRecuperoPartiti();
        }

        private void cmbOrdine_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.OrdinaPrenotazioni();
        }

        /// <summary>
        /// Toggles the flag column between hidden and 30 wide. Hiding it also clears every
        /// swSelezionato, so no hidden flags can send Checkin down the batch path.
        /// </summary>
        private void btnMultipli_Click(object sender, RoutedEventArgs e)
        {
            double width = (listView1.View as GridView).Columns[0].Width;
            if (width == 0)
                (listView1.View as GridView).Columns[0].Width = 30;
            else
            {
                foreach (Model.Prenotazioni p in model.ListaPrenotazioni)
                    p.swSelezionato = false;
                (listView1.View as GridView).Columns[0].Width = 0;
            }
        }

        /// <summary>
        /// Works on the row already selected; a right click on an empty selection leaves the
        /// previous menu in place.
        /// </summary>
        private void listView1_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Model.Prenotazioni pren = listView1.SelectedItem as Model.Prenotazioni;
            if(pren == null) return;

            // The menu is rebuilt on every right click so bridator items follow the row that is
            // selected now.
            contextmenu = new ContextMenu();
            // Precheck-in and Check-in are offered only for reservations starting on the working
            // date. Modifica is always offered.
            if (pren.DataInizio == model.DatiGeneraliHotel.DataLavoro)
            {
                // Tag records Progressivo, but the click handlers read listView1.SelectedItem
                // instead.
                MenuItem mnItemPrecheckin = new MenuItem() { Header = "Precheck-in", Tag = pren.Progressivo };
                mnItemPrecheckin.Click += Precheckin_Click;
                contextmenu.Items.Add(mnItemPrecheckin);

                MenuItem mnItemCheckin = new MenuItem() { Header = "Check-in", Tag = pren.Progressivo };
                mnItemCheckin.Click += Checkin_Click;
                contextmenu.Items.Add(mnItemCheckin);
            }

            MenuItem mnItemModifica = new MenuItem() { Header = "Modifica", Tag = pren.Progressivo };
            mnItemModifica.Click += Modifica_Click;
            contextmenu.Items.Add(mnItemModifica);

            this.listView1.ContextMenu = contextmenu;
        }

        private void Checkin_Click(object sender, RoutedEventArgs e)
        {
            Checkin();
        }

        private void Precheckin_Click(object sender, RoutedEventArgs e)
        {
            Precheckin();
        }

        /// <summary>
        /// Does nothing without a selection; the result of MainWindow.NuovaPagina is not used.
        /// </summary>
        private void Modifica_Click(object sender, RoutedEventArgs e)
        {
            if (listView1.SelectedItem == null)
                return;
            Model.Prenotazioni pren = (Model.Prenotazioni)listView1.SelectedItem;

            // Opens the reservation screen for the selected reservation, passing bridator number as the
            // first argument.
            object obj = MainWindow.NuovaPagina("Prenotazioni", "RichiamoEsternoPrenotazione", new object[] { pren.Progressivo, null, null });
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Hidden keeps the button's layout space. It is visible only for the six licence
            // values listed.
            if (InfoGlobali.LicenzaUso != "9999" && InfoGlobali.LicenzaUso != "713" && InfoGlobali.LicenzaUso != "156" && InfoGlobali.LicenzaUso != "966" && InfoGlobali.LicenzaUso != "1062" && InfoGlobali.LicenzaUso != "787")
                this.btnAssegnazione.Visibility = Visibility.Hidden;
        }
    }
}
