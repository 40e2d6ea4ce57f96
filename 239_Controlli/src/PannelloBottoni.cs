using System.Windows;

namespace Controlli
{
    /// <summary>
    /// Side panel of a screen: one BottonePannello a section. A click makes its button the active
    /// one and then runs the button's Evento.
    /// </summary>
    public class PannelloBottoni : StackPanel
    {
        private string bottoneattivo = string.Empty;

        /// <summary>
        /// Caption of the active button, shown in bold; an empty string leaves none active.
        /// </summary>
        public string BottoneAttivo
        {
            get { return bottoneattivo; }
            set
            {
                bottoneattivo = value ?? string.Empty;
                foreach (var elemento in Children)
                {
                    if (elemento is BottonePannello bottone)
                        bottone.FontWeight = bottone.Content as string == bottoneattivo ? FontWeights.Bold : FontWeights.Normal;
                }
            }
        }

        /// <summary>
        /// Removes every button.
        /// </summary>
        public void Svuota()
        {
            Children.Clear();
        }

        public void AggiungiBottone(string testo, Action evento)
        {
            crea(testo, evento);
        }

        public void AggiungiBottone(string testo, Action evento, double larghezza)
        {
            crea(testo, evento).Width = larghezza;
        }

        public void AggiungiBottone(string testo, Action evento, double larghezza, double altezza)
        {
            var bottone = crea(testo, evento);
            bottone.Width = larghezza;
            bottone.Height = altezza;
        }

        /// <summary>
        /// Leaves the button with this caption in the panel, but not clickable.
        /// </summary>
        public void DisabilitaBottone(string testo)
        {
            foreach (var elemento in Children)
            {
                if (elemento is BottonePannello bottone && bottone.Content as string == testo)
                    bottone.IsEnabled = false;
            }
        }

        /// <summary>
        /// Removes the button with this caption.
        /// </summary>
        public void EliminaBottone(string testo)
        {
            foreach (var bottone in Children.OfType<BottonePannello>().Where(b => b.Content as string == testo).ToList())
                Children.Remove(bottone);
        }

        private BottonePannello crea(string testo, Action evento)
        {
            var bottone = new BottonePannello();
            bottone.Content = testo;
            bottone.Evento = evento;
            bottone.HorizontalAlignment = HorizontalAlignment.Stretch;
            bottone.Click += Bottone_Click;
            Children.Add(bottone);
            return bottone;
        }

        private void Bottone_Click(object sender, RoutedEventArgs e)
        {
            var bottone = (BottonePannello)sender;
            BottoneAttivo = bottone.Content as string;
            bottone.Evento?.Invoke();
        }
    }
}
