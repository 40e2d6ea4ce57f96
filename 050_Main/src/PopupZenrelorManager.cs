/*
 * Keeps one shared list of MessaggioPopup items and opens a PopupZenrelor for each. AddPopup
 * queues items, CheckPopups shows those not yet Showed and stacks them by order, and ShowPopups
 * shows every unread item at once. Viewing a popup marks its item read and forwards its PopupEvent
 * through OnVisualizzaMessage. After showing or viewing, checknotifyicon raises OnIconStateChanged
 * only when the state "some shown item is unread" flips.
 */
using System.Runtime.CompilerServices;
using System.Windows;
using System.Linq;
using Main.Model;
using System.Collections.Generic;

namespace Main
{ 
    public sealed class PopupZenrelorManager
    {
        static PopupZenrelorManager instance;
        Window parent;

        List<MessaggioPopup> popups;

        public delegate void IconStateChanged(bool stato);
        public event IconStateChanged OnIconStateChanged = delegate { };

        bool previousState = false;
        bool running = false;
        public delegate void VisualizzaMessage(PopupEvent popupevent);
        public event VisualizzaMessage OnVisualizzaMessage = delegate { };

        public static PopupZenrelorManager Manager
        {
            get
            {
                // Created lazily on first access; the constructor reads
                // Application.Current.Windows[0], so a window must already be open.
                if (instance == null) { instance = new PopupZenrelorManager(); }
                return instance;
            }
        }
        public PopupZenrelorManager()
        {
            this.popups = new List<MessaggioPopup>();
            parent = Application.Current.Windows[0];
            this.running = true;
        }
        public void Pause() { this.running = false; }
        public void Resume() { this.running = true; }

        public void CheckPopups()
        {
            List<MessaggioPopup> newPopups = new List<MessaggioPopup>(popups.Where(x => !x.Showed));
            int order = 0;
            foreach (var comunicazione in newPopups)
            {
                var popup = createPopup(comunicazione, order);
                // Show is queued on the parent window's dispatcher at ContextIdle, so popups
                // appear later, but Showed is marked at once, so a second CheckPopups won't reopen
                // them.
                parent.Dispatcher.BeginInvoke(new System.Action(() => { popup.Show(); }), System.Windows.Threading.DispatcherPriority.ContextIdle);
                comunicazione.Showed = true;
                order++;
            }

            checknotifyicon();
        }

        void checknotifyicon()
        {
            List<MessaggioPopup> popups_aux = new List<MessaggioPopup>(popups);
            // Example: one item shown and unread gives true; once its Visualizza sets swLetto the
            // state becomes false, and the event fires again.
            bool newState = popups_aux.FirstOrDefault(x => x.Showed && !x.swLetto) != null;
            if (newState != this.previousState)
            {
                OnIconStateChanged(newState);
                this.previousState = newState; 
            }
        }

        public bool swShowIcon()
        {
            // Unlike checknotifyicon, this counts unread items whether or not they were shown.
            return popups.FirstOrDefault(x => !x.swLetto) != null;
        }

        public void AddPopup(MessaggioPopup comunicazione)
        {
            // Id and Tipo together identify an item; a repeated pair is ignored and the first
            // object is kept.
            if (popups.FirstOrDefault(x => x.Id == comunicazione.Id && x.Tipo == comunicazione.Tipo) == null)
                popups.Add(comunicazione);
        }

        internal void ShowPopups()
        {
            int order = 0;
            // Opens popups on the calling thread right away; a popup that throws is skipped
            // without taking an order slot.
            foreach (MessaggioPopup comunicazione in popups.Where(x => !x.swLetto))
            {
                try
                {
                    var popup = createPopup(comunicazione, order);
                    popup.Show();
                    order++;
                }
                catch (System.Exception)
                { }
            }
        }

        PopupZenrelor createPopup(MessaggioPopup comunicazione, int? order)
        {
            // Only when no order is given does the count of not-yet-Showed items pick the slot.
            if (!order.HasValue) order = popups.Count(x => !x.Showed);

            PopupZenrelor popup = new PopupZenrelor(comunicazione, order.Value);
            try
            {
                popup.Owner = parent;
                // Clears Showed on the item; CheckPopups sets it back to true right after this
                // returns.
                popup.comunicazione.Showed = false;
                popup.OnVisualizzaEvent += Popup_OnVisualizzaEvent;
                popup.OnChiudiPopupEvent += Popup_OnChiudiPopupEvent;
            }
            catch (System.Exception)
            {
            }
            return popup;
        }

        private void Popup_OnChiudiPopupEvent(object sender)
        {
            checknotifyicon();
        }

        private void Popup_OnVisualizzaEvent(object sender)
        {
            PopupZenrelor popupdnr = sender as PopupZenrelor;
            popupdnr.comunicazione.swLetto = true;
            OnVisualizzaMessage(popupdnr.comunicazione.PopupEvent);
            checknotifyicon();
        }

        public void Close() { this.running = false; }
    }
}
