/*
 * Binds a screen to the shared view model, and its button only asks the model to calculate the
 * current event, so any change to the result belongs in CalcolaEvento.
 */
using System.Windows;
using System.Windows.Controls;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for UCCalcoloCedoliniCongedoMatrimoniale.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniCongedoMatrimoniale : UserControl
    {
        private CalcoloCedoliniVVM model;

        public UCCalcoloCedoliniCongedoMatrimoniale(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Calcola_Click(object sender, RoutedEventArgs e)
        {
            model.CalcolaEvento();
        }
    }
}
