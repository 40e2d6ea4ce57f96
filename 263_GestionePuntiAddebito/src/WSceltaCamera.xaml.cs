/*
 * Lets the user confirm a room, an entity or a card, and the shared GestionePuntiAddebitoVVM
 * checks each choice before the window closes with DialogResult true. When ControllaCamera,
 * ControllaEntita or SelezionaCartaCamera returns false, the window stays open. A smart-card
 * monitor can be attached through Monitor; removing a card then closes the dialog, but only while
 * the model's swsceltacarta flag is set.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using GestionePuntiAddebito.VVModel;
using PCSC.Monitoring;
using PCSC;
using Libreria;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Interaction logic for WSceltaCamera.xaml
    /// </summary>
    public partial class WSceltaCamera : Window
    {
        private GestionePuntiAddebitoVVM model;

        private ISCardMonitor monitor;
        public ISCardMonitor Monitor
        {
            get
            {
                return monitor;
            }
            set
            {
                // Each time a non-null monitor is assigned, Monitor_CardRemoved is subscribed to
                // its CardRemoved event.
                monitor = value;
                if (monitor != null) monitor.CardRemoved += new CardRemovedEvent(Monitor_CardRemoved);
            }
        }

        public WSceltaCamera(GestionePuntiAddebitoVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnConfermaCamera_Click(object sender, RoutedEventArgs e)
        {
            if (!model.ControllaCamera()) return;
            this.DialogResult = true;
            this.Close();
        }

        private void btnConfermaEntita_Click(object sender, RoutedEventArgs e)
        {
            if (!model.ControllaEntita()) return;
            this.DialogResult = true;
            this.Close();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }

        private void btnCancellaEntita_Click(object sender, RoutedEventArgs e)
        {
            // After the entity is cleared, ShowDialog returns false, the same as with Esci.
            model.CancellaEntita();
            this.DialogResult = false;
            this.Close();
        }

        private void btnSelezioneCarta_Click(object sender, RoutedEventArgs e)
        {
            if (!model.SelezionaCartaCamera()) return;
            this.DialogResult = true;
            this.Close();
        }

        private void Monitor_CardRemoved(object sender, CardStatusEventArgs e)
        {
            // The PC/SC monitor raises this event on its own thread, so the close is marshalled
            // onto the UI thread with Dispatcher.Invoke.
            if (model.swsceltacarta)
            {
                this.Dispatcher.Invoke((Action)(() =>
                {
                    this.DialogResult = true;
                    this.Close();
                }));
            }
        }
    }
}
