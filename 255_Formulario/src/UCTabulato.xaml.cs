/*
 * Lets the user build a listing by dragging bookmarks (Segnalibri) from a tree onto a list, all
 * bound to a shared FormularioVVM. The left-button press records the pointer position, and a drag
 * starts only once the pointer moves past the system drag distance with the button still held,
 * carrying the tree's selected bookmark. A drop appends a new TabulatoDettaglio to the current
 * listing and the bookmark to the print-order list, unless that bookmark is already in the
 * listing. A double-click on the list asks the model to delete a row.
 */
using System;
using System.Linq;
using Formulario.VVModel;
using Formulario.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.ComponentModel;
using Libreria;

namespace Formulario
{
    /// <summary>
    /// Logica di interazione per UCTabulato.xaml
    /// </summary>
    public partial class UCTabulato : UserControl
    {
        FormularioVVM model = null;

        public UCTabulato()
        {
            this.InitializeComponent();
            
        }
        public UCTabulato(FormularioVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Both positions are taken relative to the same root (null argument), so their difference
        /// is the real pointer travel.
        /// </summary>
        private Point startPoint;//this is to figure out if drag-and-drop was initiated



        private void treeView1_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            startPoint = e.GetPosition(null);
        }

        private void treeView1_PreviewMouseMove(object sender, MouseEventArgs e)
        {
            if (e.LeftButton == MouseButtonState.Pressed)
            {
                Point mousePos = e.GetPosition(null);
                // Either axis alone is enough: with a threshold of 4, a move of (3, 8) starts a
                // drag because 8 exceeds 4 although 3 does not.
                Vector diff = startPoint - mousePos;

                if (Math.Abs(diff.X) > SystemParameters.MinimumHorizontalDragDistance ||
                    Math.Abs(diff.Y) > SystemParameters.MinimumVerticalDragDistance)
                {
                    Controlli.TreeView treeView = sender as Controlli.TreeView;
                    // The original source is whatever visual was hit, such as text inside an item,
                    // so the search climbs to the enclosing TreeViewItem.
                    var treeViewItem = FindAnchestor<System.Windows.Controls.TreeViewItem>((DependencyObject)e.OriginalSource);

                    if (treeView == null || treeViewItem == null) return;

                    // The dragged data is the tree's selected item; the item found above serves
                    // only as the drag source.
                    Segnalibri segnalibro = treeView.SelectedItem as Segnalibri;
                    if (segnalibro == null) return;

                    DataObject dragData = new DataObject(segnalibro);

                    // DoDragDrop returns only when the drop completes or is cancelled.
                    DragDrop.DoDragDrop(treeViewItem, dragData, DragDropEffects.Move);
                }
            }
        }

        /// <summary>
        /// Returns the element itself or bridator nearest visual ancestor of type T, or null at the
        /// root.
        /// </summary>
        private static T FindAnchestor<T>(DependencyObject current) where T : DependencyObject
        {
            do
            {
                if (current is T)
                {
                    return (T)current;
                }

                current = System.Windows.Media.VisualTreeHelper.GetParent(current);
            }
            while (current != null);
            return null;
        }

        private void listView1_Drop(object sender, DragEventArgs e)
        {
            if (e.Data.GetDataPresent(typeof(Segnalibri)))
            {
                Segnalibri segnalibro = e.Data.GetData(typeof(Segnalibri)) as Segnalibri;

                if (segnalibro == null) return;
                // The check compares object references, so dropping the same bookmark twice leaves
                // a single detail row.
                if (this.model.TabulatoCorrente.TabulatoDettaglio.FirstOrDefault(z => z.Segnalibro == segnalibro) != null) return;

                Model.TabulatoDettaglio dett = new Model.TabulatoDettaglio();
                dett.Segnalibro = segnalibro;

                this.model.TabulatoCorrente.TabulatoDettaglio.Add(dett);

                // Appending here puts each new bookmark last in the print order.
                this.model.ListaOrdineStampaTabulato.Add(dett.Segnalibro);
            }
        }

        private void listView1_DragEnter(object sender, DragEventArgs e)
        {
            // Data of any other type gets no drop effect, while bookmark data keeps the Move
            // effect offered by the drag.
            if (!e.Data.GetDataPresent(typeof(Segnalibri)))
                e.Effects = DragDropEffects.None;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // A new listing has no name yet and takes focus for it. A named one keeps bridator name
            // fixed.
            if (string.IsNullOrEmpty(this.model.TabulatoCorrente.Nome))
                this.txtNome.Focus();
            else
                this.txtNome.IsEnabled = false;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            this.model.CancellaRigoTabulato();
        }
    }
}
