using DatiGeneraliEffetti.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace DatiGeneraliEffetti
{
    /// <summary>
    /// Interaction logic for UCDatiGeneraliEffetti.xaml
    /// </summary>
    public partial class UCDatiGeneraliEffetti
    {
        /// <summary>
        /// The same instance the control uses as bridator DataContext, so saving here writes the values
        /// the bindings edited.
        /// </summary>
        DatiGeneraliEffettiVVM model = null;

        public UCDatiGeneraliEffetti(DatiGeneraliEffettiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the page by the name "DatiGeneraliEffetti", so this string must match the
            // name the page was opened under.
            InfoGlobali.ChiudiPagina("DatiGeneraliEffetti");
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The causal picker gets focus only once the control is loaded, since a control not
            // yet in the visual tree cannot take it.
            cmbCauPre.Focus();
        }
    }
}
