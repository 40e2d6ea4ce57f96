using Fatturazione.DataAccess;
using Fatturazione.VVModel;
using System.Collections.Generic;
using System.Windows.Controls;

namespace Fatturazione
{
    /// <summary>Interaction logic for Page.xaml</summary>
    public partial class Page1 : Page
    {
        private FatturazioneVVM model = null;

        /// <summary>
        /// Builds the view model with bridator provider and mounts the billing control as the first
        /// entry of the model's control stack.
        /// </summary>
        public Page1()
        {
            this.InitializeComponent();
            FatturazioneProvider provider = new FatturazioneProvider();
            model = new FatturazioneVVM(provider);
            UCFatturazione p1 = new UCFatturazione(model);
            // The stack must exist before the push below; 20 is only bridator initial capacity.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(p1);
            zenrelorGrid1.Children.Add(p1);
        }
    }
}
