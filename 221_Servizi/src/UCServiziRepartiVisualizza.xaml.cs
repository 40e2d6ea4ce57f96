/*
 * A list of service reparti that reloads on each load. A double-click opens the detail page, and
 * the import button appears only when there are other structures to import from.
 */
using Servizi.VVModel;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Servizi
{        
    public partial class UCServiziRepartiVisualizza : UserControl
    {
        private ServiziVVM model = null;

        public UCServiziRepartiVisualizza()
        {
            InitializeComponent();
        }
        public UCServiziRepartiVisualizza(ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaServiziReparti();
            // The visibility is decided after the reload. A single structure (Count 1) or none
            // hides the button, while still keeping its space in the layout.
            if (model.LStruttureRicettive.Count() > 1) btnImporta.Visibility = Visibility.Visible; 
            else btnImporta.Visibility = Visibility.Hidden;
        }

        private void lstServiziReparti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageServizioRepartoVisualizza();
        }

        private void btnImporta_Click(object sender, RoutedEventArgs e) 
        {
            model.ImportaAltraStruttura();
        }
    }
}
