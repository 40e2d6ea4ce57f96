/*
 * A WPF user control that lists the documents of a shared FormularioVVM and lets the user open one
 * by double-click, create a named document, or set the area of several selected documents at once.
 * On load it selects the document type whose Id is 2 and loads the list. Creating a document asks
 * for a name, builds a new Formule as the model's current document and shows the UCDocumento page
 * through the model's ListaUC.
 */
using System.Linq;
using Formulario.VVModel;
using Formulario.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;

namespace Formulario
{
    /// <summary>
    /// Logica di interazione per UCDocumentoVisualizza.xaml
    /// </summary>
    public partial class UCDocumentoVisualizza : UserControl
    {
        FormularioVVM model = null;

        public UCDocumentoVisualizza()
        {
            this.InitializeComponent();
        }
        /// <summary>
        /// Every handler dereferences model, so the control must be built with this constructor for
        /// its events to work.
        /// </summary>
        public UCDocumentoVisualizza(FormularioVVM model) :this()
        {
            this.model = model;
            this.DataContext = model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // First throws when no type has Id 2, so ListaTipiDocumenti must already contain it
            // when the control loads.
            this.model.TipoDocumentoCorrente = this.model.ListaTipiDocumenti.First(x => x.Id == 2);
            this.model.CaricaDocumenti();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            this.model.VediDocumento();  
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            Controlli.InputBox f = new Controlli.InputBox("Nome documento");
            f.ShowDialog();

            if (f.Valore == null) return;

            this.model.DocumentoCorrente = new Formule();
            this.model.DocumentoCorrente.Nome = f.Valore.ToString();

            Libreria.InfoPage.VediPage<UCDocumento>(this.model.ListaUC, model);
        }

        private void btnArea_Click(object sender, RoutedEventArgs e)
        {
            if (this.listView1.SelectedItems.Count == 0) return;

            Controlli.InputBox f = new Controlli.InputBox("Imposta l'area",Controlli.TipoTexbox.intero,10);
            f.ShowDialog();

            // Nothing changes unless the dialog returned true and produced a value.
            if (f.DialogResult != true || f.Valore == null) return;

            foreach (var el in this.listView1.SelectedItems)
            {
                Formule d = el as Formule;
                d.Area = f.Valore.ToString();
                this.model.AggiornaFormula(d);
            }

            // The list is reloaded once, after every selected row has been updated, so it shows
            // the new areas.
            this.model.CaricaDocumenti();

        }
    }
}
