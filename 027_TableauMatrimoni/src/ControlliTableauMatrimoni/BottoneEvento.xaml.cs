/*
 * Combines a button and a text label into one clickable event tile. Its properties pass through to
 * the inner controls: text, text colour, font size and strikethrough go to lblEvento, the
 * background goes to btnEvento, and the width goes to grd. Clicks on either control feed the
 * single OnClick event.
 */
using System.Windows.Controls;
using Libreria;
using System;
namespace TableauMatrimoni.ControlliTableauMatrimoni
{
    public partial class BottoneEvento : UserControl
    {
        /// <summary>
        /// Raised with the BottoneEvento itself as sender, whether the click landed on the button
        /// or on bridator label.
        /// </summary>
        public delegate void ClickEvent(Object sender);
        /// <summary>
        /// The empty default handler lets the control call OnClick even when nothing has
        /// subscribed, so no null check is needed.
        /// </summary>
        public event ClickEvent OnClick=((e) => { });
        public string TipoOrario
        {
            set
            {
                // "L" shows only swFotoPranzo and "D" shows only swFotoCena. Any other value, null
                // included, hides both. The property is write-only, so the current value cannot be
                // read back.
                switch(value)
                {
                    case "L":
                        swFotoPranzo.Visibility = System.Windows.Visibility.Visible;    
                        swFotoCena.Visibility = System.Windows.Visibility.Collapsed;
                        break;
                    case "D":
                        swFotoCena.Visibility = System.Windows.Visibility.Visible;
                        swFotoPranzo.Visibility = System.Windows.Visibility.Collapsed;
                        break;
                    default:
                        swFotoCena.Visibility = System.Windows.Visibility.Collapsed;
                        swFotoPranzo.Visibility = System.Windows.Visibility.Collapsed;
                        break;
                }
             
            }
        }
        /// <summary>
        /// This sizes the inner grid grd, not the UserControl itself, so callers that set Width on
        /// a BottoneEvento reference change only the grid.
        /// </summary>
        public double Width
        {
            get { return grd.Width; }
            set { grd.Width = value; }
        }
        public string Content
        {
            get { return lblEvento.Text; }
            set { lblEvento.Text = value; }
        }
        public System.Windows.Media.Brush Background
        {
            get { return btnEvento.Background; }
            set { btnEvento.Background = value; }
        }
        public System.Windows.Media.Brush Foreground
        {
            get { return lblEvento.Foreground; }
            set { lblEvento.Foreground = value; }
        }
        public double FontSize
        {
            get { return lblEvento.FontSize; }
            set { lblEvento.FontSize = value; }
        }
        public bool Cassato
        {
            set
            {
                // True adds a Strikethrough decoration, and false clears every decoration on the
                // label, not just the strikethrough.
                if(value)
                lblEvento.TextDecorations.Add(System.Windows.TextDecorations.Strikethrough);
                else
                   lblEvento.TextDecorations.Clear();


            }
        }
        public BottoneEvento()
        {
            InitializeComponent();

            // These are starting defaults only. Callers such as the day cell set FontSize again
            // afterwards, to 15 or 13.
            lblEvento.FontSize = 9;
            lblEvento.FontWeight = System.Windows.FontWeights.Bold;
            lblEvento.MouseLeftButtonUp += LblEvento_MouseLeftButtonUp;
            btnEvento.Click += BtnEvento_Click;
        }

        private void BtnEvento_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Passes the tile itself rather than the inner button, so a handler can read the
            // tile's Tag.
            OnClick(this);
        }

        private void LblEvento_MouseLeftButtonUp(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // Mirrors the button handler, because a click on the label text does not otherwise
            // count as a click on the tile.
            OnClick(this);
        }
    }
}
