/*
 * User control bound to the shared FAgricoliVVM that puts keyboard focus on txtGiorni once it is
 * loaded.
 */
using FAgricoli.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace FAgricoli
{
    public partial class UCFAgricoliDipendentiDMDettaglio : UserControl
    {
        private FAgricoliVVM model = null;
        public UCFAgricoliDipendentiDMDettaglio()
        {
            InitializeComponent();
        }
        public UCFAgricoliDipendentiDMDettaglio(FAgricoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Focus is set here rather than in the constructor, because an element must be in the
        /// visual tree to take focus.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtGiorni.Focus();
        }
    }
}
