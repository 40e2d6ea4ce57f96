/*
 * User control that takes the page's shared FAgricoliVVM as DataContext and, on a double-click in
 * its list, calls StampaCertificazione on that model.
 */
using FAgricoli.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace FAgricoli
{

    public partial class UCFAgricoliCertificazioni : UserControl
    {
        private FAgricoliVVM model = null;
        public UCFAgricoliCertificazioni()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Sets DataContext to the shared model so the XAML bindings read its state.
        /// </summary>
        public UCFAgricoliCertificazioni(FAgricoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.StampaCertificazione();
        }
    }
}
