/*
 * Describes one column as a DependencyObject with a caption, a property name, a visibility flag, a
 * date flag and a width. Width is a dependency property that binds two-way by default. Setting
 * Lunghezza also rewrites Width through DimensioneCarettere.Calcola.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace Controlli
{
    public class Colonna : DependencyObject
    {
        #region DependencyProperty

        public static readonly DependencyProperty WidthProperty =
             DependencyProperty.Register("Width", typeof(double), typeof(Colonna),
                                          new FrameworkPropertyMetadata((double)0, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault));

        #endregion

        #region Variabili

        private int lunghezza;

        #endregion

        #region Proprietà

        public string Descrizione { get; set; }

        public string NomeProperty { get; set; }

        public bool DisplayMemberVisible { get; set; }

        public double Width
        {
            get { return (double)GetValue(WidthProperty); }
            set { SetValue(WidthProperty, value); }
        }

        public int Lunghezza
        {
            get { return lunghezza; }
            set
            {
                lunghezza = value;
                // A length of 10 characters gives 10*8+6 = 86 as Width. Setting Width directly
                // leaves Lunghezza unchanged.
                Width = DimensioneCarettere.Calcola(value);
            }
        }

        public Boolean IsData { get; set; }

        #endregion

        #region Costruttori

        public Colonna()
        {
            DisplayMemberVisible = true;
        }

        #endregion
    }
}
