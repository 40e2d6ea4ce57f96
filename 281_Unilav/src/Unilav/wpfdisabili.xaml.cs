/*
 * A modal window that lets the user pick a category for one employee from a fixed list of five
 * codes. The constructor builds the list in code, preselects the "PD" entry and centres the
 * window. The public ShowDialog hides the Window version and returns the code of whatever
 * Categoria holds when the dialog closes. The properties raise PropertyChanged so that a view
 * using this window as its DataContext can follow them.
 */
using Libreria.GestioneTabelle;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;

namespace Unilav
{
    public partial class WPFDisabili : Window, INotifyPropertyChanged
    {

        private string intestazione;
        public string Intestazione
        {
            get
            {
                return intestazione;
            }
            set
            {
                intestazione = value;
                OnPropertyChanged("Intestazione");
            }
        }

        private List<Tabelle> categorie;
        public List<Tabelle> Categorie
        {
            get
            {
                return categorie;
            }
            set
            {
                categorie = value;
                OnPropertyChanged("Categorie");
            }
        }

        private Tabelle categoria;
        public Tabelle Categoria
        {
            get
            {
                return categoria;
            }
            set
            {
                categoria = value;
                OnPropertyChanged("Categoria");
            }
        }

        /// <summary>
        /// Starting with an empty handler keeps the event non-null, so raising it never needs a
        /// subscriber.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = (e, x) => { };

        public WPFDisabili(string dipendente)
        {
            Intestazione = "Categoria Lavoratore per Assunzione Obbligatoria dipendente : " + dipendente;

            this.InitializeComponent();

            this.DataContext = this;

            Categorie = new List<Tabelle>
            {
                new Tabelle
                {
                    Codice =  "PD",
                    Descrizione = "PERSONA CON DISABILITA' (ART.1 L.68/99)"
                },
                                new Tabelle
                {
                    Codice =  "CP",
                    Descrizione = "CATEGORIA PROTETTA (ART.18 L.68/99)"
                },
                                                new Tabelle
                {
                    Codice =  "CT",
                    Descrizione = "CENTRALINISTA TELEFONICO NON VEDENTE (L.113/85)"
                },
                                                                new Tabelle
                {
                    Codice =  "TR",
                    Descrizione = "TERAPISTA DELLA RIABILITAZIONE NON VEDENTE (L.29/94)"
                },
                                                                                new Tabelle
                {
                    Codice =  "MS",
                    Descrizione = "MASSAGGIATORE O FISIOTERAPISTA NON VEDENTE (L.403/71)"
                }
            };

            // Preselects the first entry, so ShowDialog returns "PD" if the user changes nothing.
            Categoria = Categorie.FirstOrDefault(x => x.Codice == "PD");

            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }
        public void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }
        /// <summary>
        /// The != compares object references. Two separately boxed equal values, such as 5 and 5,
        /// still raise the event.
        /// </summary>
        public void OnPropertyChanged(string propertyName, object valoreprecedente, object nuovovalore)
        {
            if (PropertyChanged != null && valoreprecedente != nuovovalore)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        /// <summary>
        /// Because it uses new, this runs only when called through a WPFDisabili reference. A
        /// Window reference reaches the base method and gets a bool? instead.
        /// </summary>
        public new string ShowDialog()
        {
            base.ShowDialog();

            return categoria.Codice;
        }

        /// <summary>
        /// The button only closes the window. The selection is read afterwards by ShowDialog.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }

}
