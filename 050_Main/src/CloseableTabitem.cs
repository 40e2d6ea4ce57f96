/*
 * A TabItem that wires a template part named PART_Close to a bubbling CloseTab routed event, so an
 * ancestor can close any tab by handling one event.
 */
using System.Windows;
using System.Windows.Controls;

namespace Main
{
    public class CloseableTabItem : TabItem
    {
        public static readonly RoutedEvent
            CloseTabEvent = EventManager.RegisterRoutedEvent("CloseTab",
                routingStrategy: RoutingStrategy.Bubble,
                handlerType: typeof(RoutedEventHandler),
                ownerType: typeof(CloseableTabItem));

        public event RoutedEventHandler CloseTab
        {
            add { AddHandler(CloseTabEvent, value); }
            remove { RemoveHandler(CloseTabEvent, value); }
        }

        public override void OnApplyTemplate()
        {
            base.OnApplyTemplate();
            // If the template has no button with this name, the tab never raises CloseTab.
            Button closeButton = GetTemplateChild("PART_Close") as Button;
            if (closeButton != null)
                closeButton.Click += closeButton_Click;
        }

        void closeButton_Click(object sender, RoutedEventArgs e)
        {
            // The tab itself is the source, so handlers can tell which tab asked to close.
            RaiseEvent(new RoutedEventArgs(CloseTabEvent, this));
        }        
    }
}
