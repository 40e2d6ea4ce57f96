/*
 * User control that shows the print form; every binding resolves against the view model passed in.
 */
using GPDipendentiPresentiAssenti.VVModel;
using System.Windows;
using System.Windows.Controls;
using static GPDipendentiPresentiAssenti.VVModel.GPDipendentiPresentiAssentiVVM;

namespace GPDipendentiPresentiAssenti
{
    /// <summary>
    /// Logica di interazione per UCGPDipendentiPresentiAssenti.xaml
    /// </summary>
    public partial class UCGPDipendentiPresentiAssenti : UserControl
    {
        GPDipendentiPresentiAssentiVVM model = null;
        public UCGPDipendentiPresentiAssenti()
        {
            InitializeComponent();
        }
        public UCGPDipendentiPresentiAssenti(GPDipendentiPresentiAssentiVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The parameterless constructor leaves DataContext unset, so the bindings only work
            // through this constructor.
            DataContext = this.model;
        }
    }
}
