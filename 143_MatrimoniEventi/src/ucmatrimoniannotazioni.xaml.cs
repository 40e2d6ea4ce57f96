using MatrimoniEventi.Model;
using MatrimoniEventi.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace MatrimoniEventi
{
    /// <summary>
    /// Interaction logic for UCMatrimoniAnnotazioni.xaml
    /// </summary>
    public partial class UCMatrimoniAnnotazioni : UserControl
    {
        MatrimoniEventiVVM model;
        public UCMatrimoniAnnotazioni(MatrimoniEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Opens the selected note in a modal window centred on bridator owner; a double click with
        /// nothing selected does nothing.
        /// </summary>
        private void SelezionaNota(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null)
                return;

            model.AnnotazioneCorrente = listView1.SelectedItem as MatrimoniAnnotazioni;
            WPFNota axp = new WPFNota(model);
            axp.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            var result = axp.ShowDialog();


            // Only an explicit false result deletes the note; true or null keeps it.
            if (result == false)
                model.CancellaAnnotazione();

        }
    }
}
