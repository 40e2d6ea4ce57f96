/*
 * List view of all users, bound to the shared UtentiVVM. Double-click and Modifica open the detail
 * form for the view model's UtenteCorrente, Nuovo starts an insert, and Esci closes the page. One
 * shared print handler picks among three outputs by the clicked button's Name: a flow document
 * built from a XAML template, an XPS snapshot of the list, or an RDLC report over ListaUtenti.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Resources;

using Utenti.VVModel;
using Utenti.Model;
using Utenti.DataAccess;
using Main;
using Libreria;

namespace Utenti
{
    /// <summary>
    /// Logica di interazione per UCUtentiVisualizza.xaml
    /// </summary>
    public partial class UCUtentiVisualizza : UserControl
    {
        UtentiVVM model = null;

        public UCUtentiVisualizza(UtentiVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;

        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Opens the detail form on whatever UtenteCorrente currently holds; Aggiungi creates a
            // fresh record before doing the same.
            model.VediPageUtenti();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void btnModifica_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageUtenti();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Utenti");
        }

        private void stampaUtenti(object sender, RoutedEventArgs e)
        {
            Button btn = (Button)sender;
            // A button with any other name falls through the switch, and nothing is printed.
            switch (btn.Name)
            {
                case "btnFlow":
                    string fdfilename = null;
                    var assembly = System.Reflection.Assembly.GetExecutingAssembly();
                    string[] resourceNames = assembly.GetManifestResourceNames();
                    // The flow document template is read as a resource of the Utenti assembly and
                    // parsed at runtime. It is bound to the view model so bridator bindings read
                    // ListaUtenti.
                    StreamResourceInfo uriStringStreamResourceInfo =
                      Application.GetResourceStream(
                          new Uri("pack://application:,,,/Utenti;component/UtentiFD.xaml"));

                    using (System.IO.StreamReader sr = new System.IO.StreamReader(uriStringStreamResourceInfo.Stream))
                    {
                        fdfilename = sr.ReadToEnd();
                    }
                    // The template text is parsed as a FlowDocument; the cast fails if the
                    // template's root is a different element.
                    FlowDocument fd = (FlowDocument)System.Windows.Markup.XamlReader.Parse(fdfilename);
                    fd.DataContext = model;
                    ElsatixXPS flowElsatix = new ElsatixXPS(fd);
                    flowElsatix.ShowDialog();
                    break;
                case "btnFix":
                    // Writes the list control, as rendered, into pippo.xps relative to the current
                    // working directory, opened read-write, then shows that document.
                    System.Windows.Xps.Packaging.XpsDocument doc =
                              new System.Windows.Xps.Packaging.XpsDocument(@".\pippo.xps",
                                                                           System.IO.FileAccess.ReadWrite);
                    System.Windows.Xps.XpsDocumentWriter writer =
                        System.Windows.Xps.Packaging.XpsDocument.CreateXpsDocumentWriter(doc);
                    writer.Write(listView1);
                    ElsatixXPS elsatixDisplay = new ElsatixXPS(doc);
                    elsatixDisplay.ShowDialog();
                    break;
                case "btnRepo":
                    // The report receives ListaUtenti as its data and UtentiRep.rdlc as its layout
                    // name.
                    ElsatixRepo elsatixRepo = new ElsatixRepo(model.ListaUtenti, "UtentiRep.rdlc");
                    elsatixRepo.ShowDialog();
                    break;

            }

        }


    }
}
