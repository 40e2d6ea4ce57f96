/*
 * Code-behind for this panel only keeps the view model it is given; it sets no DataContext and
 * handles no events.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportoLavoroOneri.xaml
    /// </summary>
    public partial class UCRapportoLavoroOneri : UserControl
    {
        RapportiLavoroVVM model;
        public UCRapportoLavoroOneri(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
        }

       
    }
}
