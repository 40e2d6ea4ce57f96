/*
 * Shows suspended documents, bound to the shared model. It registers itself as model.UCP so the
 * model can reach it. On load it asks the model for the document view with UCDocumento(false). Its
 * buttons read an XML document by the id in the button's Tag, close the document, or download the
 * attachments for idfe.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using GestioneInterventi.VVModel;
using Libreria;

namespace GestioneInterventi
{
    /// <summary>
    /// Logica di interazione per UCVisualizzaSospesi.xaml
    /// </summary>
    /// 
    public partial class UCVisualizzaSospesi : UserControl
    {
        GestioneInterventiVVM model = null;
        /// <summary>
        /// Only read here, by Allegati_Click; nothing in this file assigns it, so it stays 0 unless
        /// another class sets this public field.
        /// </summary>
        public int idfe = 0;

        public UCVisualizzaSospesi()
        {

        }

        public UCVisualizzaSospesi(GestioneInterventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Gives the model a reference back to this control.
            model.UCP = this;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();


        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCDocumento(false);
        }

        private void btnXml_Click(object sender, RoutedEventArgs e)
        {
            Button btn = sender as Button;
            if(btn != null)
            {
                // Gives null when the Tag is missing or is not an int; for example a Tag of 42
                // calls LeggiXml(42).
                int? id = btn.Tag as int?;
                 if(id != null)
                    model.LeggiXml(id);
            }
        }

        private void Chiudi_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiDocumento();
        }

        private void Allegati_Click(object sender, RoutedEventArgs e)
        {
            model.VVMFE.ScaricaAttach(this.idfe);
        }
    }
}
