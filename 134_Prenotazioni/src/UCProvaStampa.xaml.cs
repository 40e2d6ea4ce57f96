/*
 * A print-test control. The list constructor sets DataContext to the bookings collection before
 * InitializeComponent, so the XAML bindings resolve against that list.
 */
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.Model;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per UCProvaStampa.xaml
    /// </summary>
    public partial class UCProvaStampa : UserControl
    {
        public UCProvaStampa()
        {
            InitializeComponent();
        }

        public UCProvaStampa(ObservableCollection<Prenotazioni.Model.Prenotazioni> lista)
        {
           
            this.DataContext = lista;
            InitializeComponent();

        }
    }
}
