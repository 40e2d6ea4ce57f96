using Controlli;
using System.Windows.Controls;
using LordoNetto.VVModel;
using Main;
using Libreria;
using System.Collections.Generic;
using LordoNetto.Model;

namespace LordoNetto
{
    public partial class Page1 : Page
    {
        LordoNettoVVM model = null;
        public Page1()
        {
            InitializeComponent();

            var provider = new LordoNetto.DataAccess.LordoNettoProdiver();
            model = new LordoNettoVVM(provider);

            var usercontrol = new UCLordoNetto(model);

            // Stampa peeks this stack and casts bridator top to UCLordoNetto, so the control must be
            // pushed before anything is printed.
            model.ListaUC = new Stack<UserControl>();
            model.ListaUC.Push(usercontrol);
            zenrelorGrid1.Children.Add(usercontrol);

        }
    }
}
