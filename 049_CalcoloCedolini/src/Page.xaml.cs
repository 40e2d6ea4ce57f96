/*
 * WPF code-behind for a page whose controls all share one CalcoloCedoliniVVM instance, built from
 * a CalcoloCedoliniProvider. Page1 finds the current company from InfoGlobali, or lets the view
 * model search for one, and closes itself if none is set. Otherwise it loads the cedolini, creates
 * UCCalcoloCedolini, pushes it onto the model's ListaUC stack and shows it in the grid. Each user
 * control sets that same model as its DataContext and forwards button, focus and selection events
 * to model methods. UCCalcoloCedoliniCig also works out indemnity hours day by day.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Controls;
using System.Windows;
using System.Windows.Input;

using Libreria;
using Main;
using CalcoloCedolini.VVModel;
using CalcoloCedolini.Model;

using CalcoloCedolini.DataAccess;


namespace CalcoloCedolini
{
    public partial class Page1 : Page
    {
        /// <summary>
        /// Created in the constructor and handed to every control this page builds, so they all
        /// share one state.
        /// </summary>
        CalcoloCedoliniVVM model = null;

        public Page1()
        {
            InitializeComponent();

            //ViewModel
            CalcoloCedoliniProvider provider = new CalcoloCedoliniProvider();
            model = new CalcoloCedoliniVVM( provider);

            //Azienda
            if( InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda( (int)InfoGlobali.IdAziendaCorrente);

            // Null here means neither branch above produced a company; the page then closes and no
            // control is created.
            if( model.AziendaCorrente == null)
            {
                Libreria.InfoGlobali.ChiudiPagina("CalcoloCedolini");
            }
            else
            {
                // The flag is raised before the first load, so this CaricaCedolini call runs with
                // it set; later reloads from btnCarica_Click do not set it.
                model.swCaricaCedolini = true;
                model.CaricaCedolini();

                UCCalcoloCedolini uc = new UCCalcoloCedolini(model);

                // 20 is only the starting capacity, not a limit. The list control sits at the
                // bottom of the stack.
                model.ListaUC = new Stack<UserControl>(20);
                model.ListaUC.Push(uc);

                // Only the base control is added to the grid here.
                this.zenrelorGrid1.Children.Add(uc);
            }
        }

    }



    public partial class UCCalcoloCedolini : UserControl
    {
        /// <summary>
        /// The same instance Page1 created, shared with the dialogs this control opens.
        /// </summary>
        CalcoloCedoliniVVM model = null;

        public UCCalcoloCedolini( CalcoloCedoliniVVM model)
        {
            this.InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }

        #region BOTTONI

        /// <summary>
        /// The page is closed first. If VerificaPresenzaProspettiContabili sets its flag,
        /// CalcoliMensili is opened and the flag is reset, so a later exit does not open it again
        /// on the old result.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("CalcoloCedolini");

            model.VerificaPresenzaProspettiContabili();

            if( model.swVerificaPresenzaProspettiContabili)
            {
                MainWindow.NuovaPagina("CalcoliMensili");

                model.swVerificaPresenzaProspettiContabili = false;
            }
        }

        #endregion


        #region CEDOLINI

        // Anteprima del cedolino
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if( listView1.SelectedItem == null)
                return;

            // "D" is appended, not assigned, so each double-click lengthens TipoSequenza (""
            // becomes "D", then "DD") unless the model resets it.
            model.TipoElaborazione = "N";
            model.TipoSequenza += "D";

            // CedolinoCorrente receives the result of Clone rather than the list item itself. The
            // "as" cast yields null if Clone returns another type.
            model.CedolinoCorrente = ((Cedolini)listView1.SelectedItem).Clone() as Cedolini;
            model.ModificaCedolino();
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaCedolini();
        }

        private void ComboRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            model.CaricaAttivita();
        }


        private void btnDipendente_Click(object sender, RoutedEventArgs e)
        {
            // AziendaCorrente is non-null here, because Page1 creates this control only after
            // finding a company. Both buttons do nothing while swPassaggioCentroPaghe is true.
            if( model.AziendaCorrente.swPassaggioCentroPaghe == true)
                return;

            model.SingoloDipendente();
        }

        private void btnSequenza_Click(object sender, RoutedEventArgs e)
        {
            if( model.AziendaCorrente.swPassaggioCentroPaghe == true)
                return;

            model.SequenzaDipendenti();
        }

        // Tipi cedolini
        private void btnTipicedolini_Click(object sender, RoutedEventArgs e)
        {
            WPFCalcoloCedoliniTipi wpf = new WPFCalcoloCedoliniTipi( model);

            // The check runs before the dialog opens, so the dialog sees bridator result.
            model.VerificaPresenzaCedolini();

            wpf.ShowDialog();
        }

        /// <summary>
        /// Matches on Id rather than on reference, since CedolinoCorrente is set from Clone, not
        /// from the list item. If no item has that Id, the selection is left as it was.
        /// </summary>
        public void PosizionaCedolino()
        {
            Cedolini c = model.ListaCedolini.FirstOrDefault( x => x.Id == model.CedolinoCorrente.Id);

            if( c != null)
            {
                listView1.SelectItem( c);
            }
        }

        /// <summary>
        /// Same clone step as the double-click, but TipoElaborazione and TipoSequenza are left
        /// unchanged and AnteprimaCedolino is called instead of ModificaCedolino.
        /// </summary>
        private void MenuItem_Click(object sender, RoutedEventArgs e)
        {
            if( listView1.SelectedItem == null)
                return;

            model.CedolinoCorrente = ((Cedolini)listView1.SelectedItem).Clone() as Cedolini;
            model.AnteprimaCedolino();
        }

        private void CambiaTipoElaborazione(object sender, RoutedEventArgs e)
        {
            model.CambiaTipoElaborazione();
        }

        #endregion
    }



    public partial class UCCalcoloCedoliniAnteprima : UserControl
    {
        CalcoloCedoliniVVM model = null;

        public UCCalcoloCedoliniAnteprima()
        {
            this.InitializeComponent();
        }

        public UCCalcoloCedoliniAnteprima( CalcoloCedoliniVVM model)
        {
            this.InitializeComponent();

            this.model = model;

            this.DataContext = model;

            // The fixed height is set only by this constructor; the parameterless one also leaves
            // model and DataContext unset.
            Height = 430;
        }
    }



    public partial class UCCalcoloCedoliniCalcolo : UserControl
    {
        CalcoloCedoliniVVM model = null;

        public UCCalcoloCedoliniCalcolo( CalcoloCedoliniVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;

            // The grid stays visible only for 2020, with swBonusCovid19 exactly true and no bonus
            // already paid. "|| " stops early, so for a year such as 2021
            // ControlloBonusCovid19Erogato is never called. A null flag counts as not true.
            if( model.AnnoCorrente != 2020 || model.DipendenteCorrente.RapportoLavoro.swBonusCovid19 != true || model.ControlloBonusCovid19Erogato() == true)
                GrigliaCovid.Visibility = Visibility.Hidden;

            // Hidden if either AnfCorrente or OreCig is null or zero; both are needed to show it.
            if( model.CedolinoCorrente.Piede.AnfCorrente.IsNullOrZero() || model.CedolinoCorrente.OreCig.IsNullOrZero())
                GrigliaAnfCig.Visibility = Visibility.Hidden;
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaCedolino();
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            // Net tax is set before competenze and trattenute are recalculated, and LasciaCedolino
            // runs last on the updated values.
            model.ImpostaImpostaNetta();
            model.CalcoloCompetenzeTrattenute( true);
            model.LasciaCedolino();
        }

        private void btnVoceNetto_Click(object sender, RoutedEventArgs e)
        {
            model.CalcolaLordoNetto();
        }

        private void CalcoloBonusCovid19(object sender, RoutedEventArgs e)
        {
            model.CalcoloBonusCovid19();
            // Focus goes to the bonus field once the value has been calculated.
            txtBonusCovid19.Focus();
        }

        private void txtAnfCig_LostFocus(object sender, RoutedEventArgs e)
        {
            model.AggiornaAnfCig();
        }
    }



    public partial class UCCalcoloCedoliniCig : UserControl
    {
        CalcoloCedoliniVVM model = null;

        public UCCalcoloCedoliniCig( CalcoloCedoliniVVM model)
        {
            this.InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }

        void Calcola_Click(object sender, RoutedEventArgs e)
        {
            model.CalcolaEvento();
        }

        private void comboBox1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.AttivaFocusCig();
        }

        private void CalcolaOreCig(object sender, RoutedEventArgs e)
        {
            // Runs only when OreIndennita is empty, so a value already entered is never
            // recalculated. Example: three days of 8 hours with one holiday gives ore 24 and
            // oreFestive 8. Answering Yes keeps 24 and sets swIncludiFestivitaCIG; answering No
            // stores 16.
            if( model.EventoCorrente.OreIndennita.IsNullOrZero())
            {
                decimal ore = 0;
                decimal oreGiorno = 0;
                decimal oreFestive = 0;
                DateTime data = (DateTime)model.EventoCorrente.DataInizio;

                // Incremento data fine richiesta
                while( data <= model.EventoCorrente.DataFine)
                {
                    // DataFine is inclusive. Days with zero hours add nothing and are never
                    // counted as holiday hours.
                    oreGiorno = LibreriaPaghe.Varie.OreGiornaliere( model.DipendenteCorrente.Rapportolavorovarianti, data);

                    // Gestione festività
                    if( LibreriaPaghe.Varie.GiornoFestivo( data, model.AttivitaCorrente.GiornoPatrono) && oreGiorno != 0)
                        oreFestive += oreGiorno;

                    ore += oreGiorno;

                    data = data.AddDays(1);
                }

                // If the period has no working hours, OreIndennita keeps bridator previous value
                // instead of being set to zero.
                if( ore > 0)
                {
                    if( oreFestive > 0)
                    {
                        // Yes is the default button. Answering No leaves swIncludiFestivitaCIG as
                        // it was instead of setting it to false.
                        if( MessageBox.Show("Esistono ore festive. Le includo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                            model.EventoCorrente.swIncludiFestivitaCIG = true;
                        else
                            ore -= oreFestive;
                    }

                    model.EventoCorrente.OreIndennita = ore;
                }
            }
        }

        private void CISOA_Click(object sender, RoutedEventArgs e)
        {
            WPFCISOA wpf = new WPFCISOA( model);

            // Centred on its owner window; the dialog works on the shared model directly.
            wpf.WindowStartupLocation = WindowStartupLocation.CenterOwner;

            wpf.ShowDialog();
        }
    }



    public partial class UCCalcoloCedoliniCollaboratori : UserControl
    {
        CalcoloCedoliniVVM model = null;

        /// <summary>
        /// Leaves model null and sets no DataContext.
        /// </summary>
        public UCCalcoloCedoliniCollaboratori()
        {
            this.InitializeComponent();
        }

        public UCCalcoloCedoliniCollaboratori( CalcoloCedoliniVVM model)
        {
            this.InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }

        /// <summary>
        /// Focus goes to the compensation start date each time the control is loaded.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDataInizioCompenso.Focus();
        }

    }
}
