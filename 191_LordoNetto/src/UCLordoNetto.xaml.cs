/*
 * Hosts the calculator view bound to the shared LordoNettoVVM. Whenever an input box loses focus
 * it reruns a calculation: gross-to-net when the element named LordoNetto is selected,
 * net-to-gross otherwise.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using LordoNetto.VVModel;

namespace LordoNetto
{
    public partial class UCLordoNetto : UserControl
    {
        LordoNettoVVM model = null;
        public UCLordoNetto()
        {
            InitializeComponent();
        }

        public UCLordoNetto(LordoNettoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            if(LordoNetto.IsSelected)
                model.CalcoloLordoNetto();
            else
                model.CalcoloNettoLordo();
        }
    }
}
