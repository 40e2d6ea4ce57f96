/*
 * Contact edit control on the shared view model. It closes the editor, starts a state change when
 * allowed, and lets the user create a registry record for either of two referent combos.
 * NuovaAnagrafica shows the new-record dialog and adds the result to ListaAnagrafica. It then
 * rebinds the matching combo and writes the new Id into the current contact through reflection.
 */
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using MatrimoniContatti.DataAccess;
using MatrimoniContatti.Model;
using MatrimoniContatti.VVModel;
using System;
using System.Reflection;
using System.Security.AccessControl;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace MatrimoniContatti
{
    /// <summary>
    /// Interaction logic for UCMatrimoniContattiGestione.xaml
    /// </summary>
    public partial class UCMatrimoniContattiGestione : UserControl
    {
        MatrimoniContattiVVM model;
        public UCMatrimoniContattiGestione(MatrimoniContattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            
            var agg = model.GetDateOpzionate();

        }

        public UCMatrimoniContattiGestione()
        {
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiGestione();
        }

        private void NuovaAnagrafica2(object sender, EventArgs e)
        {
            NuovaAnagrafica(2);
        }

        private void NuovaAnagrafica1(object sender, EventArgs e)
        {
            NuovaAnagrafica(1);
        }
        private void cmbreferente1_Loaded(object sender, RoutedEventArgs e)
        {

        }

        /// <summary>
        /// indice 1 picks cmbreferente1 and any other value picks cmbreferente2, while the property
        /// name still uses the number itself. For example, 2 gives IdAnagrafica2.
        /// </summary>
        internal void NuovaAnagrafica(int indice)
        {
            WPFNuovaAnagraficaPF wnanagrafica = new WPFNuovaAnagraficaPF();
            wnanagrafica.ShowDialog();
            // A dialog closed without a true result leaves the list, the combos and the contact
            // unchanged.
            if (wnanagrafica.DialogResult is null || wnanagrafica.DialogResult == false) return;
            model.ListaAnagrafica.Add(wnanagrafica.AnagraficaCorrente);
            string nomeproperty = "IdAnagrafica" + indice.ToString();
            ComboRicerca combo;
            if (indice == 1) combo = cmbreferente1; else combo = cmbreferente2;
            // Rebinding the list makes the new record appear among the combo's items before bridator id
            // is assigned to the contact.
            combo.ItemsSource = model.ListaAnagrafica;
            combo.UpdateLayout();
            object contatto = model.ContattoCorrente;
            // The contact's runtime type must expose a public property with that name, because
            // otherwise GetProperty returns null.
            PropertyInfo propertyInfoI = contatto.GetType().GetProperty(nomeproperty);
            propertyInfoI.SetValue(contatto, wnanagrafica.AnagraficaCorrente.Id, null);

        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {

            // While swModificaStato is true, which is set when a new contact is started, this
            // button does nothing.
            if (model.swModificaStato == true) return;
            model.ModificaStato();

        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {

        }
    }
}
