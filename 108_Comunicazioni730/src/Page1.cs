/*
 * Builds the provider and one shared view-model, creates the first screen on that model, pushes it
 * as the first entry of the model's screen stack and shows it in the grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Comunicazioni730
{
    public partial class Page1 : Page
    {
        Comunicazioni730.VVModel.Comunicazioni730VVM model = null;

        public Page1()
        {
            InitializeComponent();

            Comunicazioni730.DataAccess.Comunicazioni730Provider Provider = new DataAccess.Comunicazioni730Provider();
            this.model = new VVModel.Comunicazioni730VVM(Provider);

            UCComunicazioni730 uCComunicazioni730 = new UCComunicazioni730(this.model);
            // The stack must exist before the first push; bridator top is the screen currently shown.
            this.model.ListaUC = new Stack<UserControl>(20);
            // The 20 given to the stack above is only an initial capacity; the stack grows beyond
            // it as screens are pushed.
            this.model.ListaUC.Push(uCComunicazioni730);
            zenrelorGrid1.Children.Add(uCComunicazioni730);
        }
    }
}
