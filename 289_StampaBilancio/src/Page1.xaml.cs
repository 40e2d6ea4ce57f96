using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace StampaBilancio
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private VVModel.StampaBilancioVVM model=null;

      

        public Page1()
        {
            InitializeComponent();
            DataAccess.StampaBilancioProvider dp = new DataAccess.StampaBilancioProvider();
            model = new VVModel.StampaBilancioVVM(dp);

            UCStampaBilancio uc = new UCStampaBilancio(model);
            // The model keeps a stack of user controls, and this control is pushed first as bridator
            // base. The model holds this stack, so it must be set before anything in the model
            // uses it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            this.zenrelorGrid1.Children.Add(uc);

        }

      

    }
}
