/*
 * Binds a view to the shared DmagVVM and points the xmlData resource at denunce.xml on a UNC path
 * built from InfoGlobali's server name and shared folder; the exit button calls the view model's
 * Esci.
 */
using Dmag.Model;
using Dmag.VVModel;
using Libreria;
using System;
using System.Windows.Controls;
using System.Windows.Data;

namespace Dmag
{
    /// <summary>
    /// Logica di interazione per UCDmagVisualizza.xaml
    /// </summary>
    public partial class UCDmagVisualizza : UserControl
    {
        DmagVVM model = null;

        /// <summary>
        /// Costruttore del controllo
        /// </summary>
        public UCDmagVisualizza()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Costruttore del controllo
        /// </summary>
        public UCDmagVisualizza(DmagVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

            // If the resource is missing or not an XmlDataProvider, the cast gives null and no
            // source is set.
            XmlDataProvider xdp = Resources["xmlData"] as XmlDataProvider;
            if (xdp != null)
                xdp.Source = new Uri(@"\\" + InfoGlobali.NomeServer + "\\" +
                 InfoGlobali.NomeCartellaCondivisa +
                 "\\Telematici\\DMAG\\denunce.xml", UriKind.Absolute);
        }

        private void cmdEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.Esci();
        }
    }
}
