/*
 * Lets the user edit one price record, which also serves as the control's data context. When the
 * control loses focus, it raises an update event only if the record's value differs from the last
 * value reported. Whether the control is shown depends on the record's active flag and a base-view
 * switch, and its constructed height is kept for restoring.
 */
using CtrHotel.Model;
using System.Windows;
using System.Windows.Controls;

namespace CtrHotel.ControlliCtrHotel
{
    /// <summary>
    /// Logica di interazione per UCPrezziArrangiamenti.xaml
    /// </summary>
    public partial class UCPrezziArrangiamenti : UserControl
    {
        public delegate void AggiornamentoPrezzo(Ctrhotelprezzidata item);
        /// <summary>
        /// Starting with an empty delegate lets the event be raised without a null check when
        /// nothing subscribes.
        /// </summary>
        public event AggiornamentoPrezzo AggiornamentoPrezzoEvent = delegate { };

        private decimal prezzoprecedente;
        private Ctrhotelprezzidata dato;
        private double altezza;

        public UCPrezziArrangiamenti()
        {
            InitializeComponent();
        }

        public UCPrezziArrangiamenti(Ctrhotelprezzidata item)
        {
            InitializeComponent();
            dato = item;
            DataContext = dato;
            if (dato.swAttiva == false)
                tbValore.IsEnabled = false;

            prezzoprecedente = item.Valore;
            // Saved so a control collapsed to height 0 can be restored.
            altezza = Height;
        }

        public void CambiaCollapsed(bool swvistabase)
        {
            if (dato.swAttiva)
            {
                Visibility = Visibility.Visible;
                Height = altezza;
            }
            else
            {
                // Inactive records are hidden only in the base view.
                if (swvistabase == true)
                {
                    Height = 0;
                    Visibility = Visibility.Collapsed;
                }
                else
                {
                    Height = altezza;
                    Visibility = Visibility.Visible;
                }
            }
        }

        private void tbValore_LostFocus(object sender, RoutedEventArgs e)
        {
            // Starting from 10, editing to 12 raises the event once, and leaving again at 12 does
            // not.
            if (dato.Valore != prezzoprecedente)
            {
                prezzoprecedente = dato.Valore;
                AggiornamentoPrezzoEvent(dato);
            }
        }
    }
}
