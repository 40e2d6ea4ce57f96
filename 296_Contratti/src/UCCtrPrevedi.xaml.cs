/*
 * Code-behind for a small editor of contributions, bound to ContrattiVVM, that switches between a
 * read-only state and an editing state by making its three input fields focusable or not. New
 * starts editing with an empty CtrPrevedi, and a double-click on the list starts editing the
 * chosen one. Save and Delete act on model.ContributoPrevedi, then clear it and lock the fields
 * again.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Contratti.VVModel;
using Contratti.Model;
using Libreria;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per UCCtrPrevedi.xaml
    /// </summary>
    public partial class UCCtrPrevedi : UserControl
    {
        private ContrattiVVM model;
        public UCCtrPrevedi()
        {
        }

        public UCCtrPrevedi(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The fields start locked and become editable only through New or a double-click on
            // the list.
            setfocusablecampi(false);
        }

        private void setfocusablecampi(bool valore)
        {
            txtDecorremza.Focusable = valore;
            txtContributo.Focusable = valore;
            cmblivello.Focusable = valore;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            setfocusablecampi(true);
            // A fresh empty object replaces any item being edited, so the bound fields clear
            // before focus moves to the level combo.
            model.ContributoPrevedi = new CtrPrevedi();
            cmblivello.Focus();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            // Saving needs a non-zero value, a set effective date (anything but DateTime.MinValue)
            // and a non-zero level, and if any is missing only a message is shown and editing goes
            // on.
            if (model.ContributoPrevedi.Valore != 0 && model.ContributoPrevedi.Decorrenza != DateTime.MinValue && model.ContributoPrevedi.IdLivello != 0)
            {
                model.AggiornaContributoPrevedi();
                setfocusablecampi(false);
                model.ContributoPrevedi = null;
            }
            else MessageBox.Show("Impostare tutti i valori");
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            // When Id is 0 the handler does nothing and shows no message.
            if(model.ContributoPrevedi.Id != 0)
            {
                model.CancellaContributoPrevedi();
                setfocusablecampi(false);
                model.ContributoPrevedi = null;
            }
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            ListView l = sender as ListView;
            if(l.SelectedItem != null)
            {
                // The list item itself becomes the edited object, so edits through the bound
                // fields change that item.
                model.ContributoPrevedi = l.SelectedItem as CtrPrevedi;
                setfocusablecampi(true);
            }
        }
    }
}
