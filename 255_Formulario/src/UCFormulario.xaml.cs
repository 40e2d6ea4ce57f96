/*
 * Code-behind for a filter panel bound to a shared FormularioVVM, where each selection reloads the
 * level below it: the first combo reloads companies, a company reloads activities, and an activity
 * reloads employees. On load it passes the control's height to the model, loads the documents and
 * enables the "Tabulato" and "Documento" buttons on the model's Pannello.
 */
using Formulario.VVModel;
using Formulario.Model;
using System.Windows;
using System.Windows.Controls;

namespace Formulario
{
    /// <summary>
    /// Logica di interazione per UCFormulario.xaml
    /// </summary>
    public partial class UCFormulario : UserControl
    {
        FormularioVVM model = null;

        public UCFormulario()
        {
            this.InitializeComponent();
        }
        public UCFormulario(FormularioVVM model):this()
        {
            this.model = model;
            this.DataContext = model;
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            this.model.CaricaAziendeStudio();
        }

        private void cmbAzienda_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            // model is assigned only after the chained constructor has run InitializeComponent, so
            // an event raised before then finds it null.
            if (this.model == null) return;
            this.model.CaricaAttivita();
        }

        private void cmbAttivita_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            if (this.model == null) return;
            this.model.CaricaDipendenti();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.model.AltezzaPannello = this.Height;
            this.model.CaricaDocumenti();
            this.model.Pannello.AbilitaBottone("Tabulato");
            this.model.Pannello.AbilitaBottone("Documento");

        }
    }
}
