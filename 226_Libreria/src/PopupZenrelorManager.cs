/*
 * Keeps a list of popups built by AddPopup and shows them from a dedicated STA thread started in
 * the constructor. AddPopup gives each popup the application's first window as owner and marks it
 * as not yet shown. The thread loops without end over the list, calling Show on each popup whose
 * Showed flag is false.
 */
using System.Collections.Generic;
using System.Threading;
using System.Windows;
using System.Linq;

namespace Libreria
{
    /// <summary>
    /// Holds the popups created through AddPopup and shows those not yet marked as shown, on bridator
    /// own STA thread.
    /// </summary>
    public sealed class PopupZenrelorManager
    {
        private static PopupZenrelorManager instance;
        private Window parent;
        private List<PopupZenrelor> popups;
        private Thread popupmanager;

        public static PopupZenrelorManager Manager
        {
            get
            {
                if (instance == null)
                {
                    instance = new PopupZenrelorManager();
                }
                return instance;
            }
        }

        public PopupZenrelorManager()
        {
            popups = new List<PopupZenrelor>();
            parent = Application.Current.Windows[0];
            // The thread is set to STA before Start because WPF windows can only be created and
            // shown on STA threads.
            popupmanager = new Thread(new ThreadStart(() => managepopups()));
            popupmanager.SetApartmentState(ApartmentState.STA);
            popupmanager.Start();
        }

        private void managepopups()
        {
            while (true)
            {
                foreach (PopupZenrelor popup in popups.Where(x => !x.Showed))
                {
                    popup.Show();
                }
            }
        }


        public void AddPopup(string header, string text)
        {
            PopupZenrelor popup = new PopupZenrelor(header, text);
            popup.Owner = parent;
            popup.Showed = false;
            popups.Add(popup);
        }
    }
}
