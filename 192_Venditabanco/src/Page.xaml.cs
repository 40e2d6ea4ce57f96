using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Venditabanco.DataAccess;
using Venditabanco.VVModel;



namespace Venditabanco
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {

        private VenditabancoVVM model = null;
        public VenditabancoVVM Model { get { return model; } }



        public Page1()
        {
            InitializeComponent();
            VenditabancoProvider vendiprovider = new VenditabancoProvider();
            // The provider is created first because the view model takes it at construction; the
            // control below then shares that same model.
            model = new VenditabancoVVM(vendiprovider);
            UCVenditabanco ucvendi = new UCVenditabanco(model);
            // The stack starts at capacity 20, which only presizes it. The sales control pushed
            // next is bridator first entry.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucvendi);
            zenrelorGrid1.Children.Add(ucvendi);
        }



    }
}
