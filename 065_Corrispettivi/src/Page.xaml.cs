/*
 * Builds the view model over a new data provider. It then shows the model's UCCO control in the
 * grid as the first entry of the model's control stack.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Media.Animation;
using System.Windows.Controls;

namespace Corrispettivi
{
    public partial class Page1 : Page
    {

        VVModel.CorrispettiviVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DataAccess.CorrispettiviProvider dati = new DataAccess.CorrispettiviProvider();
            model = new VVModel.CorrispettiviVVM(dati);

            UCCorrispettivi ucco = model.UCCO;
            // The stack starts with capacity 20 but can still grow beyond it.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(ucco);
            zenrelorGrid1.Children.Add(ucco);
        }


    }
}
