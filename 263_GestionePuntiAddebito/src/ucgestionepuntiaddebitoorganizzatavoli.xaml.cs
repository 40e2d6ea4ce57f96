/*
 * Restores the saved position and size of table TAVOLO1 when the control loads. It reads
 * layouttavoli.xml from the current working directory and builds, for each child element, its name
 * and its Top, Left, Width and Height values. Only the TAVOLO1 entry is applied. It goes to the
 * canvas button whose content text is "TAVOLO1". If the file does not exist, the design-time
 * layout stays as it is.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Xml.Linq;

namespace GestionePuntiAddebito;
/// <summary>
/// Logica di interazione per UCGestionePuntiAddebitoOrganizzaTavoli.xaml
/// </summary>
public partial class UCGestionePuntiAddebitoOrganizzaTavoli : UserControl
{
    public UCGestionePuntiAddebitoOrganizzaTavoli()
    {
        InitializeComponent();
    }
    #region ORGANIZZA TAVOLI - Carica layout tavoli salvati

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        //Controllo se il file salvato esiste ed imposto costruisco tavola da file
        if (File.Exists("layouttavoli.xml"))
        {
            XElement root = XElement.Load("layouttavoli.xml");

            var segment = root
                            .Elements()
                            .Select(el => new
                            {
                                Name = el.Name,
                                Top = (double)el.Attribute("Top"),
                                Left = (double)el.Attribute("Left"),
                                Width = (double)el.Attribute("Width"),
                                Height = (double)el.Attribute("Height"),
                            });

            // Single throws if the file has no TAVOLO1 element or has more than one.
            var TAVOLO1 = segment.Where(el => el.Name == "TAVOLO1").Single();
            Controlli.Button bTavolo = new Controlli.Button();
            foreach (Controlli.Button ctl in dragCanvasCorpo.Children)
            {
                if (ctl.Content.ToString() == "TAVOLO1")
                {
                    bTavolo = ctl;
                    break;
                }
            }
            // The button is moved with a translation equal to the gap between its current position
            // and the saved one. For example, if it is now at X 50 and the saved Left is 200, it
            // shifts by 150.
            var point = bTavolo.TranslatePoint(new Point(0, 0), this);
            bTavolo.RenderTransform = new TranslateTransform(TAVOLO1.Left - point.X, TAVOLO1.Top - point.Y);
            bTavolo.Width = TAVOLO1.Width;
            bTavolo.Height = TAVOLO1.Height;
        }
    }
    #endregion
}
