/*
 * A WPF button with preset height and alignment, a width set from a character count, and an
 * attached minimum user level that disables elements. On click, if keyboard focus sits in the
 * inner text box of a Controlli.TextBox, focus is moved on to the next element.
 */
using System.Reflection;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Controlli
{
    public class Button : System.Windows.Controls.Button
    {
        public Button() : base()
        {
            this.Height = 30;
            this.VerticalAlignment = VerticalAlignment.Top;
            this.HorizontalAlignment = System.Windows.HorizontalAlignment.Right;
            Click += Button_Click;
        }

        /// <summary>
        /// Width in characters of the caption, as DimensioneCarettere reckons it.
        /// </summary>
        public int Size
        {
            get { return size; }
            set
            {
                size = value;
                // Width is recomputed from the character count on every set, and only the count
                // itself is stored in size.
                Width = DimensioneCarettere.Calcola(value);
            }
        }

        private int size;

        /// <summary>
        /// Lowest user level (InfoGlobali.ModuloUtente) that may use the button; a user below it
        /// finds the button disabled.
        /// </summary>
        public static readonly DependencyProperty AutorizzazioniMinimeProperty =
            DependencyProperty.RegisterAttached("AutorizzazioniMinime", typeof(short), typeof(Button),
            new FrameworkPropertyMetadata((short)0, OnAutorizzazioniMinimeChanged));

        public static short GetAutorizzazioniMinime(DependencyObject d) =>
            (short)d.GetValue(AutorizzazioniMinimeProperty);

        public static void SetAutorizzazioniMinime(DependencyObject d, short value) =>
            d.SetValue(AutorizzazioniMinimeProperty, value);

        private static void OnAutorizzazioniMinimeChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            // This only ever disables: a later value that the user does meet does not turn the
            // element back on. Any UIElement can carry the property, not just this button.
            if (d is UIElement elemento && Libreria.InfoGlobali.ModuloUtente < (short)e.NewValue)
                elemento.IsEnabled = false;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            var focus = Keyboard.FocusedElement;
            if (focus is System.Windows.Controls.TextBox)
	        {
		        var txt = focus as System.Windows.Controls.TextBox;
                // Walks up the expected nesting (inner text box in a StackPanel in a Grid in a
                // Controlli.TextBox) and gives up at the first parent that does not match.
                var sp = (txt.Parent as System.Windows.Controls.StackPanel);
                if (sp == null) return;
                var grid = (sp.Parent as Grid);
                if (grid == null) return;
                var tx = (grid.Parent as Controlli.TextBox);
                if (tx == null) return;
                if (tx.Tipo != TipoTexbox.Data && tx.Tipo != TipoTexbox.Ora)
                {
                    // Except for Data and Ora boxes, the wrapper's events are cleared before focus
                    // moves and registered again afterwards, so none of them run during the move.
                    var framework = tx.GetType().GetMethod("ClearEvents");
                    framework.Invoke(tx, null);

                    txt.MoveFocus(new TraversalRequest(FocusNavigationDirection.Next));

                    if (tx != null)
                        tx.RegistraEvents();
                }
                else
                    txt.MoveFocus(new TraversalRequest(FocusNavigationDirection.Next));
            }



        }
    }
}
