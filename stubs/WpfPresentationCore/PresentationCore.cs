// Stands for WPF's PresentationCore, which the Windows Desktop runtime holds and Linux lacks, so
// that the tests can load and copy the accounting models (LibreriaContabilita.Model.Primanota):
// the runtime needs Visibility to lay the class out, and copying an entry (GestioneDB.CopiaProprieta)
// reads its colour properties (Brushes.Red, Brushes.White) and its image; the balance sheet's rows
// (BilancioCEE.Model.BilancioSezione) carry a FontWeight and a Black brush; a print's checks
// (SituazioneAccontiVVM.Stampa) stand in a method that sets the mouse cursor; the activation screen's
// save (AttivazioneVVM.Attiva) names the clipboard, which keeps the text. Only these types are here,
// with WPF's names and values; a brush only knows its colour's name and draws nothing. Only the
// tests reference it; the program itself uses the real WPF.
namespace System.Windows
{
    public enum Visibility
    {
        Visible = 0,
        Hidden = 1,
        Collapsed = 2
    }

    public struct FontWeight
    {
    }

    public static class Clipboard
    {
        public static string Text;

        public static void SetText(string text)
        {
            Text = text;
        }
    }
}

namespace System.Windows.Media
{
    public abstract class Brush
    {
    }

    public sealed class SolidColorBrush : Brush
    {
        public SolidColorBrush(string colore)
        {
            Colore = colore;
        }

        public string Colore { get; }

        public override string ToString() => Colore;
    }

    public static class Brushes
    {
        public static SolidColorBrush Red { get; } = new SolidColorBrush("Red");
        public static SolidColorBrush White { get; } = new SolidColorBrush("White");
        public static SolidColorBrush Black { get; } = new SolidColorBrush("Black");
    }

    public abstract class ImageSource
    {
    }
}

namespace System.Windows.Input
{
    public sealed class Cursor
    {
    }

    public static class Cursors
    {
        public static Cursor Wait { get; } = new Cursor();
        public static Cursor Arrow { get; } = new Cursor();
    }

    public static class Mouse
    {
        public static Cursor OverrideCursor { get; set; }
    }
}
