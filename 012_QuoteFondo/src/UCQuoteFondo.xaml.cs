/*
 * Lets the user pick a period type and, for the codes "T" and "B", a sub-period, then starts
 * printing or exiting through the shared QuoteFondoVVM. The constructor receives the model and
 * binds it as DataContext. The combo handler writes the chosen period into the model and rebuilds
 * the sub-period list. The print handler reads that state back before calling PreparaStampa, so a
 * period has to be selected first.
 */
using Libreria;
using QuoteFondo.DataAccess;
using QuoteFondo.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace QuoteFondo
{
    /// <summary>
    /// Interaction logic for UCQuoteFondo.xaml
    /// </summary>
    public partial class UCQuoteFondo : UserControl
    {
        QuoteFondoVVM model = null;
        public UCQuoteFondo(QuoteFondoVVM model)
        {
            InitializeComponent();
            this.model = model;
            // XAML bindings resolve against this same instance that the handlers below change, so
            // values set in code and values set through bindings stay in one object.
            this.DataContext = model;
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            Controlli.ComboBox combo = sender as Controlli.ComboBox;
            // Events raised by any other sender type are ignored.
            if (combo == null) return;
            
            Libreria.GestioneTabelle.Tabelle t = combo.SelectedItem as Libreria.GestioneTabelle.Tabelle;
            // When the selection is cleared, SelectedItem is null and neither the model nor the
            // visibility changes.
            if(t != null)
            {
                model.PeriodoElenco = t;

                // Any code other than "T" or "B" hides the sub-period label and combo, but the
                // last TipoTrimestri list stays on the model.
                if( model.PeriodoElenco.Codice != "T" && model.PeriodoElenco.Codice != "B")
                {
                    trimestre.Visibility = Visibility.Hidden;
                    cmbtrimestre.Visibility = Visibility.Hidden;
                }
                else
                {
                    if(model.PeriodoElenco.Codice == "T")
                    {
                        trimestre.Content = "Trimestre";

                        // A new collection is created on each selection instead of clearing the
                        // old one, so ItemsSource must be set again below. "T" gives four entries
                        // with Id 1 to 4.
                        model.TipoTrimestri = new System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
                        model.TipoTrimestri.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 1, Descrizione = "Gennaio/Marzo" });
                        model.TipoTrimestri.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 2, Descrizione = "Aprile/Giugno" });
                        model.TipoTrimestri.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 3, Descrizione = "Luglio/Settembre" });
                        model.TipoTrimestri.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 4, Descrizione = "Ottobre/Dicembre" });
                        cmbtrimestre.ItemsSource = model.TipoTrimestri;
                    }
                    else
                    {
                        trimestre.Content = "Bimestre";

                        // "B" builds six entries with Id 1 to 6 in the same way.
                        model.TipoTrimestri = new System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
                        model.TipoTrimestri.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 1, Descrizione = "Gennaio/Febbraio" });
                        model.TipoTrimestri.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 2, Descrizione = "Marzo/Aprile" });
                        model.TipoTrimestri.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 3, Descrizione = "maggio/Giugno" });
                        model.TipoTrimestri.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 4, Descrizione = "Luglio/Agosto" });
                        model.TipoTrimestri.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 5, Descrizione = "Settembre/Ottobre" });
                        model.TipoTrimestri.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 6, Descrizione = "Novembre/Dicembre" });                        
                        cmbtrimestre.ItemsSource = model.TipoTrimestri;

                    }
                    // Both controls become visible only after their item list has been replaced.
                    trimestre.Visibility = Visibility.Visible;
                    cmbtrimestre.Visibility = Visibility.Visible;

                }
            }
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {

        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
                       
            // A missing TrimestreFiltro blocks printing only when the code is "T". For other
            // codes, including "B", the handler goes straight on.
            if (model.PeriodoElenco.Codice == "T" && model.TrimestreFiltro == null)
            {
                MessageBox.Show("Selezionare un periodo", InfoGlobali.TitoloMessaggio);
                return;
            }

            // Printing starts only after the check above has passed.
            model.PreparaStampa();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            // Exiting is left to the model.
            model.Esci();
        }
    }
}
