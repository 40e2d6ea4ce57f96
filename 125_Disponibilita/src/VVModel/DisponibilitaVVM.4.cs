/*
 * Keeps several panels scrolled to the same horizontal position. When the scroller raising the
 * event moves sideways, its offset is copied to the allotment, typology, other-resources, series
 * and calendar scrollers. The calendar's vertical scrollbar is hidden once the horizontal end is
 * reached.
 */
using System.Windows;
using System.Windows.Controls;
using Beta.Utilita;
using Beta.UtilitaTabelle;
using Disponibilita.ControlliDisponibilita;
using Libreria;

namespace Disponibilita.VVModel
{
    public partial class DisponibilitaVVM : ZENRELORModel
    {
        /*
         * questo è l'evento per sincronizzare lo scroll orizzontale dei vari contenitori
         */
        private void Scroller_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // Scrolls that only move vertically are ignored.
            if (e.HorizontalChange != 0)
            {
                datiallotment.Scroller.ScrollToHorizontalOffset(e.HorizontalOffset);
                datidispontipologia.Scroller.ScrollToHorizontalOffset(e.HorizontalOffset);
                // Only this panel is checked for null.
                if (datialtrerisorse != null)
                    datialtrerisorse.Scroller.ScrollToHorizontalOffset(e.HorizontalOffset);
                datiserie.Scroller.ScrollToHorizontalOffset(e.HorizontalOffset);
                UCCalendario.Scroller.ScrollToHorizontalOffset(e.HorizontalOffset);
                //verifico se sono arrivato alla fine del contenitore calendario e poi sul vertical scroll
                var scrollView = sender as ScrollViewer;
                // ScrollableWidth is content width minus viewport width. For example, content 1000
                // and viewport 800 give 200, so an offset of 200 hides the bar.
                if (e.HorizontalOffset >= scrollView.ScrollableWidth)                
                    uccalendario.scrollCalendario.VerticalScrollBarVisibility = ScrollBarVisibility.Hidden;
                else
                    uccalendario.scrollCalendario.VerticalScrollBarVisibility = ScrollBarVisibility.Visible;
            }
        }
    }
}
