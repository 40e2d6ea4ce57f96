/*
 * Code-behind of the history control. When built with an AggiornamentiVVM, it makes that model its
 * DataContext and registers itself as model.uc, so the model can write straight into its note and
 * newsletter viewers. The button handlers take a release from the selected row or an input box and
 * pass it to the model's repeat-update methods. Other handlers delete the last update, run the
 * script on all databases, and load the newsletters the first time their tab is opened.
 */
using Aggiornamenti.VVModel;
using System.Windows.Controls;

namespace Aggiornamenti
{
    public partial class UCAggiornamentiStorico : UserControl
    {
        private AggiornamentiVVM model = null;
        /// <summary>
        /// Without a model, no DataContext is set; Page1 uses the other constructor.
        /// </summary>
        public UCAggiornamentiStorico()
        {
            InitializeComponent();
        }

        public UCAggiornamentiStorico(AggiornamentiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.uc = this;
            // btnTutti is made visible only when ModalitaDebug is on; otherwise it keeps the
            // visibility set in XAML.
            if (Libreria.InfoGlobali.ModalitaDebug) btnTutti.Visibility = System.Windows.Visibility.Visible;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            wbNoteXps.FitToWidth();
            // Renders the notes of the entry the model selected in its constructor. At that point
            // uc was still null, so the setter skipped VediNote.
            if (model.AggiornamentoCorrente != null)
                model.VediNote();
        }

        private void Button_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.CancellaUltimoAggiornamento();
        }

        private void btnRipeti_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            Model.Aggiornamenti aggiornamenti = listView2.SelectedItem as Model.Aggiornamenti;
            // A selected row is required. Its release prefills the input box, and an empty answer
            // stops the repeat.
            if (aggiornamenti == null)
                return;
            string release = aggiornamenti.Release;
            Controlli.InputBox dlg = new Controlli.InputBox("Release", Controlli.TipoTexbox.Normale, 10);
            dlg.Valore = release;
            dlg.ShowDialog();
            if (string.IsNullOrEmpty(dlg.ValoreStringa))
                return;
            release = dlg.ValoreStringa;

            model.RipetiAggiornamentoDatabase(release);
        }

        private void btnRipetiSystem_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Unlike btnRipeti_Click, a selection is optional here; without one the box starts
            // empty.
            string release = string.Empty;
            Model.Aggiornamenti aggiornamenti = listView2.SelectedItem as Model.Aggiornamenti;
            if (aggiornamenti != null)
                release = aggiornamenti.Release;
            Controlli.InputBox dlg = new Controlli.InputBox("Release", Controlli.TipoTexbox.Normale, 10);
            dlg.Valore = release;
            dlg.ShowDialog();
            if (string.IsNullOrEmpty(dlg.ValoreStringa))
                return;
            release = dlg.ValoreStringa;

            model.RipetiAggiornamentoSystem(release);
        }

        private void tabControl1_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            TabControl tabc = sender as TabControl;
            if (tabc != null)
            {
                TabItem ti = tabc.SelectedItem as TabItem;
                if (ti != null)
                {
                    if (ti.Name == "tabNewsletters")
                    {
                        // Newsletters load on the first visit to this tab. Afterwards
                        // ListaNewsletters is non-null, so they are not fetched again.
                        if (model.ListaNewsletters == null)
                            model.CaricaNewsletters();
                    }
                }
            }
        }

        private void btnRipetiTutti_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.AggiornaTuttiDatabase();
        }
    }
}
