/*
 * User control that holds the shared view model given to its constructor and forwards its button
 * to the model's recalculation of the second advance instalment.
 */
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Interaction logic for UCAssistenzaFiscale.xaml
    /// </summary>
    public partial class UCAssistenzaFiscale : UserControl
    {
        RapportiLavoroVVM model;
        public UCAssistenzaFiscale(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            
        }

        private void RicalcoloSecondaRata_Click(object sender, RoutedEventArgs e)
        {
            // The recalculation runs on the shared model, so every control bound to it sees the
            // result.
            model.RicalcoloSecondaRataAcconto();
        }
    }
}
