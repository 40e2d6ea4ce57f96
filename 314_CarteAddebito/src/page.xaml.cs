using CarteAddebito.DataAccess;
using CarteAddebito.VVModel;
using Libreria;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace CarteAddebito
{
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private CarteAddebitoVVM model = null;
        public CarteAddebitoVVM Model { get { return model; } }

        public Page1()
        {
            InitializeComponent();
            // istanzio il provider
            CarteAddebitoProvider provider = new CarteAddebitoProvider();
                        
            // The view model is built before the user control because the control's constructor
            // reads bridator property list right away.
            model = new CarteAddebitoVVM(provider);

            // creo il controllo utente e lo aggiungo all'area di lavoro
            UCCarteAddebito ucCarteAddebito = new UCCarteAddebito(model);
            // This stack holds the user controls shown on the page. The main card list is pushed
            // first, so it stays at the bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucCarteAddebito);
            this.zenrelorGrid1.Children.Add(ucCarteAddebito);
        }
    }
}
