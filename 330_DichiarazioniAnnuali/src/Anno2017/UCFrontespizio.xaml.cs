/*
 * Front-page panel: the model constructor binds the markup to the given view model, while the
 * parameterless one leaves bindings to whatever DataContext the host supplies.
 */
using DichiarazioniAnnuali.VVModel;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2017
{
    /// <summary>
    /// Logica di interazione per UCFrontespizio.xaml
    /// </summary>
    public partial class UCFrontespizio : UserControl
    {
        DichiarazioniAnnualiVVM model = null;

        /// <summary>
        /// Costruttore
        /// </summary>
        /// <param name="model"></param>
        public UCFrontespizio(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Passing null sets a local null DataContext, which stops inheritance, so the bindings
            // get no source.
            this.DataContext = model;
        }


        public UCFrontespizio()
        {
            InitializeComponent();
        }
    }
}
