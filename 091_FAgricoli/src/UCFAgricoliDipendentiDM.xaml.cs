/*
 * User control bound to the shared FAgricoliVVM. A double-click on its list calls
 * VediPageUCFAgricoliDipendentiDMDettaglio on the model. That call takes no argument, so the
 * handler itself does not tell the model which row was clicked.
 */
using FAgricoli.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace FAgricoli
{

    public partial class UCFAgricoliDipendentiDM : UserControl
    {
        private FAgricoliVVM model = null;
        public UCFAgricoliDipendentiDM()
        {
            InitializeComponent();
        }
        public UCFAgricoliDipendentiDM(FAgricoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VediPageUCFAgricoliDipendentiDMDettaglio();
        }
    }
}
