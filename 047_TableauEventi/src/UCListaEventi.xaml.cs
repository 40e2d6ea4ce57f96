/*
 * Event list view bound to a shared TableauEventiVVM. Its buttons forward to the model's
 * TableauEventi, Esci and FiltraEventi methods, and a double-clicked booking row opens the
 * Prenotazioni page.
 */
using Libreria;
using Main;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using TableauEventi.Model;
using TableauEventi.ModelDG;
using TableauEventi.VVModel;

namespace TableauEventi
{
    /// <summary>
    /// Interaction logic for UCListaEventi.xaml
    /// </summary>
    public partial class UCListaEventi : System.Windows.Controls.UserControl
    {
        TableauEventiVVM model;
        public UCListaEventi(TableauEventiVVM model)
        {
            InitializeComponent();

            // The model is kept for the handlers below and also set as DataContext for the XAML
            // bindings.
            this.model = model;

            this.DataContext = model;

            InfoPage.ImpostaDimensioniSchermo(this);

        }

        /// <summary>
        /// Loads no XAML and sets no model, so the handlers below only work on an instance built by
        /// the constructor that takes the model.
        /// </summary>
        public UCListaEventi()
        {
        }
       
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.TableauEventi();        
      }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
        model.Esci();
        }


        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            model.FiltraEventi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Only rows that are a Prenotazione open the booking page, passing bridator id, hall and
            // start date.
            if (listView1.SelectedItem == null) return;

            Prenotazione d = listView1.SelectedItem as Prenotazione;
            // Rows of any other type are ignored without feedback.
            if (d != null)
            {
                object o = MainWindow.NuovaPagina("Prenotazioni", "RichiamoEsternoPrenotazioneEvento", new object[] { d.Id, d.IdSala, d.DataInizio});
       
            }
        }
    }
}
