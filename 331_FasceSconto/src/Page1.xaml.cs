using FasceSconto.DataAccess;
using FasceSconto.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace FasceSconto
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {

        private FasceScontoVVM model = null;

        public Page1()
        {
            //visulizzo il controllo iniziale (testata)
            InitializeComponent();

            //inizializzo il view model
            var provider = new DataAccess.FasceScontoProvider();
            // The provider is created here and passed only to this view model, which every control
            // of the page shares.
            this.model = new VVModel.FasceScontoVVM(provider);

            UCFasceSconto uc = new UCFasceSconto(this.model);

            //setup dello stack control
            this.model.ListaUC = new Stack<UserControl>(20);
            // The list control goes in first, so it sits at the base of the stack.
            this.model.ListaUC.Push(uc);

            //aggiungo alla dinamicresourcepage.grid
            zenrelorGrid1.Children.Add(uc);

        }
    }
}
