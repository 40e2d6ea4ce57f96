/*
 * Builds the view model over a new StampadocumentiProvider, creates the main UCStampadocumenti on
 * it and shows that control in zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows.Controls;
using Libreria;

namespace Stampadocumenti
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private VVModel.StampadocumentiVVM model = null;
        public Page1()
        {
            InitializeComponent();

            DataAccess.StampadocumentiProvider data_access = new DataAccess.StampadocumentiProvider();
            
            model = new VVModel.StampadocumentiVVM(data_access);

            UCStampadocumenti uc = new UCStampadocumenti(model);
            // The model's control stack is replaced here and starts with the main control as its
            // bottom entry; 20 is only the initial capacity.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            this.zenrelorGrid1.Children.Add(uc);
        }
    }
}
