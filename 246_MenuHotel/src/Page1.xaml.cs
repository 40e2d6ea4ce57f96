using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Controlli.Dati;
using Libreria;
using Main;
using MenuHotel.DataAccess;
using MenuHotel.VVModel;
using Microsoft.EntityFrameworkCore;

namespace MenuHotel
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        // Proprietà pubbliche
        public MenuHotelVVM Model { get { return model; } }
        // Variabili interne
        private MenuHotelVVM model = null;

        public Page1()
        {
            InitializeComponent();
            MenuHotelProvider dataLayer = new MenuHotelProvider();

            // Preparo la view model della pagina
            model = new MenuHotelVVM(dataLayer);

            // Gestisco Manca struttura ricettiva prima di caricare pagina
            bool chiudi = false;
            // A null list and an empty list both close the page before any control is built, so
            // the view model is never shown without a facility.
            if (model.ListaStrutture == null || model.ListaStrutture.Count() == 0)
            {
                MessageBox.Show("Manca struttura ricettiva!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                chiudi = true;
            }

            if (chiudi)
                InfoGlobali.ChiudiPagina("MenuHotel");
            else
            {
                UCMenuHotel menu = new UCMenuHotel(model);
                // The stack holds the controls shown in zenrelorGrid1, with the menu list at the
                // bottom. 20 is only the starting capacity, and the stack grows past it.
                model.ListaUC = new Stack<UserControl>(20);
                model.ListaUC.Push(menu);
                this.zenrelorGrid1.Children.Add(menu);
            }            
        }
    }
}
