/*
 * Hosts the room-movements panel as a user control bound to a TableauVVM model. The model is both
 * the data context and the target of its commands: exiting calls ChiudiMovimenti, and any checkbox
 * click calls RefreshMovimenti.
 */
using System.Windows;
using System.Windows.Controls;
using Tableau.VVModel;
using Tableau.Model;

namespace Tableau
{
    /// <summary>
    /// Interaction logic for UCTableauMovimenti.xaml
    /// </summary>
    public partial class UCTableauMovimenti : UserControl
    {
        TableauVVM model;
        int camereinorizzontale;
        int camereinverticale;
        public UCTableauMovimenti()
        {
            InitializeComponent();

        }

        /// <summary>
        /// Chains to the parameterless constructor so InitializeComponent runs before the model is
        /// stored and set as DataContext, then sizes the control to the screen.
        /// </summary>
        public UCTableauMovimenti(TableauVVM model):this()
        {
            this.model = model;
            this.DataContext = model;
            Libreria.InfoPage.ImpostaDimensioniSchermo(this);
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiMovimenti();
        }

        private void CheckBox_Click(object sender, RoutedEventArgs e)
        {
            model.RefreshMovimenti();
        }
    }
}
