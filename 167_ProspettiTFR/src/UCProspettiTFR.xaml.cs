/*
 * Hosts the TFR statement controls. The constructor that takes a view model makes it the
 * DataContext for bindings; the parameterless one leaves DataContext unset.
 */
using Libreria;
using ProspettiTFR.VVModel;
using System.ComponentModel.Design;
using System.Windows;
using System.Windows.Controls;

namespace ProspettiTFR
{
    /// <summary>
    /// Logica di interazione per UCProspettiTFR.xaml
    /// </summary>
    public partial class UCProspettiTFR : UserControl
    {
        ProspettiTFRVVM model = null;
        public UCProspettiTFR()
        {
            InitializeComponent();
        }
        public UCProspettiTFR(ProspettiTFRVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
