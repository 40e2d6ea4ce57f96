/*
 * Hosts the page's XAML. The constructor that takes a view model sets it as DataContext so the
 * bindings reach its properties and commands. The parameterless constructor leaves no data
 * context.
 */
using GPDifferenzeTimbrature.VVModel;
using System.Windows.Controls;

namespace GPDifferenzeTimbrature
{
    /// <summary>
    /// Logica di interazione per ucGPDifferenzeTimbrature.xaml
    /// </summary>
    public partial class UCGPDifferenzeTimbrature : UserControl
    {
        private GPDifferenzeTimbratureVVM model = null;

        public UCGPDifferenzeTimbrature()
        {
            InitializeComponent();
        }

        public UCGPDifferenzeTimbrature(GPDifferenzeTimbratureVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
    }
}
