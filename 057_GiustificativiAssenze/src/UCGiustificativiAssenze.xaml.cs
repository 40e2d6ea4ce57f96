/*
 * Shows the absence-justification list bound to the shared view-model; records load only when a
 * current company is set, and a double-click hands the selected record to the model for editing.
 */
using Controlli;
using GiustificativiAssenze.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace GiustificativiAssenze
{
    public partial class UCGiustificativiAssenze : UserControl
    {

        GiustificativiAssenzeVVM model = null;
        public UCGiustificativiAssenze(GiustificativiAssenzeVVM model)
        {
            InitializeComponent();
            this.model = model;

            DataContext = model;
        }

     

       

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The selected item is cast directly, so with nothing selected null reaches Modifica.
            model.Modifica(((Model.Giustificativiassenze)listView1.SelectedItem));
        }

       

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (model.AziendaCorrente != null)
                model.CaricaGiustificativiAssenze();
        }

    
    }
}
