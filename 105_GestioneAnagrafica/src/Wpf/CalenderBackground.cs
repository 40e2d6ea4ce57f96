using System;
using System.Collections.Generic;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Imaging;

namespace GestioneAnagrafica.Wpf
{
    /// <summary>
    /// Sfondo di un Calendar che segna dei giorni del mese mostrato: ogni giorno dato con AddDate
    /// riceve l'immagine registrata con AddOverlay sotto quel nome, e i sabati e le domeniche si
    /// colorano col colore di grayoutweekends (un nome di colore, vuoto per nessuno). Il mese è il
    /// DisplayDate del calendario; la griglia è quella del Calendar: due righe di intestazione (mese
    /// e giorni della settimana) e sei settimane da sette giorni, la prima aperta dai giorni del
    /// mese prima.
    /// </summary>
    public class CalenderBackground
    {
        private const int RigheIntestazione = 2;
        private readonly Calendar calendario;
        private readonly Dictionary<string, ImageSource> immagini = new Dictionary<string, ImageSource>();
        private readonly List<KeyValuePair<DateTime, string>> giorni = new List<KeyValuePair<DateTime, string>>();

        /// <summary>Colore dei fine settimana (per esempio "gray"); vuoto, nessun colore.</summary>
        public string grayoutweekends;

        public CalenderBackground(Calendar calendario)
        {
            this.calendario = calendario;
        }

        /// <summary>
        /// Registra l'immagine di un segno. Il file si cerca com'è, poi accanto al programma e nella
        /// sua cartella images; se manca, il segno è un riquadro colorato.
        /// </summary>
        public void AddOverlay(string nome, string file)
        {
            string percorso = new[] { file, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, file), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "images", file) }
                .FirstOrDefault(File.Exists);
            if (percorso == null)
            {
                immagini[nome] = null;
                return;
            }
            var bitmap = new BitmapImage();
            bitmap.BeginInit();
            bitmap.UriSource = new Uri(Path.GetFullPath(percorso), UriKind.Absolute);
            bitmap.CacheOption = BitmapCacheOption.OnLoad;
            bitmap.EndInit();
            immagini[nome] = bitmap;
        }

        /// <summary>Segna il giorno col segno registrato sotto quel nome.</summary>
        public void AddDate(DateTime data, string nome)
        {
            giorni.Add(new KeyValuePair<DateTime, string>(data.Date, nome));
        }

        /// <summary>
        /// Riga e colonna (da 0) del giorno nella griglia del mese mostrato, o null se il giorno non
        /// vi compare.
        /// </summary>
        private static (int riga, int colonna)? Posizione(DateTime mese, DayOfWeek primoGiorno, DateTime data)
        {
            var primo = new DateTime(mese.Year, mese.Month, 1);
            int giorniPrima = ((int)primo.DayOfWeek - (int)primoGiorno + 7) % 7;
            if (giorniPrima == 0) giorniPrima = 7;
            int indice = (int)(data.Date - primo).TotalDays + giorniPrima;
            if (indice < 0 || indice >= 42) return null;
            return (indice / 7, indice % 7);
        }

        /// <summary>Il pennello da dare a Calendar.Background.</summary>
        public Brush GetBackground()
        {
            var mese = calendario.DisplayDate;
            var primoGiorno = calendario.FirstDayOfWeek;
            var disegno = new DrawingGroup();
            // Il riquadro trasparente fissa la misura: sette colonne, le intestazioni e sei settimane.
            disegno.Children.Add(new GeometryDrawing(Brushes.Transparent, null, new RectangleGeometry(new Rect(0, 0, 7, RigheIntestazione + 6))));
            if (!string.IsNullOrEmpty(grayoutweekends))
            {
                var colore = (Brush)new BrushConverter().ConvertFromString(grayoutweekends);
                colore.Opacity = 0.3;
                for (int colonna = 0; colonna < 7; colonna++)
                {
                    var giorno = (DayOfWeek)(((int)primoGiorno + colonna) % 7);
                    if (giorno == DayOfWeek.Saturday || giorno == DayOfWeek.Sunday)
                        disegno.Children.Add(new GeometryDrawing(colore, null, new RectangleGeometry(new Rect(colonna, RigheIntestazione, 1, 6))));
                }
            }
            foreach (var giorno in giorni)
            {
                var posizione = Posizione(mese, primoGiorno, giorno.Key);
                if (posizione == null) continue;
                var cella = new Rect(posizione.Value.colonna, RigheIntestazione + posizione.Value.riga, 1, 1);
                immagini.TryGetValue(giorno.Value, out var immagine);
                if (immagine != null)
                    disegno.Children.Add(new ImageDrawing(immagine, cella));
                else
                    disegno.Children.Add(new GeometryDrawing(new SolidColorBrush(Color.FromArgb(0x80, 0x32, 0xCD, 0x32)), null, new RectangleGeometry(cella)));
            }
            return new DrawingBrush(disegno) { Stretch = Stretch.Fill };
        }
    }
}
