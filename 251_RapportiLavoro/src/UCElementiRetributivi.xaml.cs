/*
 * User control that lists pay elements. On a double-click it raises SelezionatoElemento with the
 * Id of the selected Valoripaga row, so the host can act on that element without touching the
 * list. The public event stores its handlers in a private delegate field, and that field is
 * invoked directly.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RapportiLavoro
{
    /// <summary>
    /// Interaction logic for UCElementiRetributivi.xaml
    /// </summary>
    public partial class UCElementiRetributivi : UserControl
    {
        /// <summary>
        /// Explicit add and remove accessors store the handlers in the private field below, and the
        /// double-click handler invokes that field.
        /// </summary>
        public event EventHandler<ElementoRetributivoEventArgs> SelezionatoElemento
        {
            add
            {
                SelezionatoElementoEvent += value;
            }
            remove
            {
                SelezionatoElementoEvent -= value;
            }
        }

        private EventHandler<ElementoRetributivoEventArgs> SelezionatoElementoEvent;

        public UCElementiRetributivi()
        {
            InitializeComponent();
            // The handler is wired in code instead of in XAML.
            lstElementiRetributivi.MouseDoubleClick += lstElementiRetributivi_MouseDoubleClick;
        }

        private void lstElementiRetributivi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The cast yields null when nothing is selected or when the item is not a Valoripaga,
            // and in that case no event is raised.
            Valoripaga v = lstElementiRetributivi.SelectedItem as Valoripaga;
            if (v == null) return;
            // Only the row's Id goes into the event args, and the sender passed on is the original
            // event's sender.
            SelezionatoElementoEvent(sender, new ElementoRetributivoEventArgs() { Id = v.Id });
            return;
        }
    }
}
