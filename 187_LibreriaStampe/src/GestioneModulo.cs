using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.Windows.Shapes;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaModelStampe.Model;

namespace LibreriaStampe
{
    /// <summary>
    /// Builds a Modulo control from a print form stored in the setup tables; bookmarks are placed
    /// on bridator grid through margins computed from the table coordinates.
    /// </summary>
    public class GestioneModulo
    {
        public Modulo modulo;
        private ObservableCollection<ModuliStampaDettaglio> listaparametri;
        private ModuliStampa parametrimodulo;

        /// <summary>
        /// Il costruttore, genera il modulo di stampa a numero.
        /// </summary>
        /// <param name="idmodulo">Il numero del modulo nella tabella</param>
        public GestioneModulo(int idmodulo)
        {
            parametrimodulo = new ModuliStampa();
            TabellaParametri.LetturaTabella(idmodulo, parametrimodulo);
            // The detail rows come from the table named after the form type plus "DETT", filtered
            // to this form only.
            listaparametri = new ObservableCollection<ModuliStampaDettaglio>(
                TabellaParametri.LetturaTabella<ModuliStampaDettaglio>(parametrimodulo.TipoTabella.Trim() + "DETT",
                    new ModuliStampaDettaglio()).Where(x => x.IdModulo == idmodulo));
            modulo = new Modulo();
            int dimensionelarghezza = parametrimodulo.Larghezza;
            int dimensionealtezza = parametrimodulo.Altezza;
            // For labels the size covers the whole sheet: one label size times rows or columns,
            // less 100 units unless a border is drawn.
            if (parametrimodulo.TipoTabella == "ETICH")
            {
                int margine = 100;
                if (parametrimodulo.swRiquadro) margine = 0;
                dimensionealtezza = dimensionealtezza * parametrimodulo.Righe - margine;
                dimensionelarghezza = dimensionelarghezza * parametrimodulo.Colonne - margine;
            }

            modulo.Width = MetodiModulo.ConvertiMisura(dimensionelarghezza);
            modulo.Height = MetodiModulo.ConvertiMisura(dimensionealtezza);
            modulo.Griglia.Width = modulo.Width;
            modulo.Griglia.Height = modulo.Height;
            // The margin is set only when at least one offset is non-zero, otherwise the control's
            // default stays.
            if (parametrimodulo.MargineSuperiore != 0 || parametrimodulo.MargineSinistro != 0)
                modulo.Margin = new Thickness(MetodiModulo.ConvertiMisura(parametrimodulo.MargineSinistro),
                    MetodiModulo.ConvertiMisura(parametrimodulo.MargineSuperiore), 0, 0);
            // Adds the fixed text of bookmark 358 to every form, when the form defines it.
            AggiungiLabel(358);
        }

        /// <summary>
        /// Inserisce il segnalibro-valore con utilizzo di cordinate
        /// </summary>
        /// <param name="idsegnalibro">Numero del segnalibro da inserire, recuperato da tabella</param>
        /// <param name="valore">Il valore da inserire nel segnalibro</param>
        /// <param name="rigo">Il rigo su cui inserire il nuovo valore, 0 mette il valore sul primo rigo</param>
        /// <param name="x">X colonna, 0 mette il valore sulla prima colonna</param>
        /// <param name="y">Y riga, 0 mette il valore sulla prima riga</param>
        public void AggiungiOggetto(int idsegnalibro, string valore, int rigo, int x, int y)
        {
            AggiungiOggetto(rigo, idsegnalibro, valore, x, y);
        }

        /// <summary>
        /// Inserisce il segnalibro-valore con utilizzo di rigo
        /// </summary>
        /// <param name="idsegnalibro">Numero del segnalibro da inserire, recuperato da tabella</param>
        /// <param name="valore">Il valore da inserire nel segnalibro</param>
        /// <param name="rigo">Il rigo su cui inserire il nuovo valore, 0 mette il valore sul primo rigo</param>
        public void AggiungiOggetto(int idsegnalibro, string valore, int rigo)
        {
            AggiungiOggetto(rigo, idsegnalibro, valore, 0, 0);
        }
        
        public void AggiungiOggetto(int idsegnalibro, string valore)
        {
            AggiungiOggetto(0, idsegnalibro, valore, 0, 0);
        }

        /// <summary>
        /// Inserisce la data con conversione di formato seco
        /// </summary>
        /// <param name="idsegnalibro">Numero del segnalibro da inserire, recuperato da tabella</param>
        /// <param name="data">Valore data da inserire</param>
        public void AggiungiData(int idsegnalibro, DateTime data)
        {
            // When the bookmark is missing nothing is added; an empty Formato falls back to the
            // short date of the current culture.
            var safoglia = listaparametri.FirstOrDefault(z => z.IdSegnalibro == idsegnalibro);
            if (safoglia != null)
            {
                var valore = data.ToShortDateString();
                if (!string.IsNullOrEmpty(safoglia.Formato))
                    valore = data.ToString(safoglia.Formato);
                
                AggiungiOggetto(0, idsegnalibro, valore, 0, 0);
            }
        }

        /// <summary>
        /// Aggiunge il segnalibro-valore sia con riga che con colonna
        /// </summary>
        /// <param name="rigo">Il rigo da aggiungere es. rigo 2 dentro la colonna 1 su un modulo tipo barcode campo 10 numeri</param>
        /// <param name="idsegnalibro">Il segnalibro da inserire</param>
        /// <param name="valore">Il valore da inserire</param>
        /// <param name="x">La colonna</param>
        /// <param name="y">Ripetizione del rigo in verticale</param>
        private void AggiungiOggetto(int rigo, int idsegnalibro, string valore, int x, int y)
        {
            //recupera i parametri del segnalibro
            var safoglia = listaparametri.FirstOrDefault(z => z.IdSegnalibro == idsegnalibro);
            // A bookmark that does not exist in the form is ignored quietly, so callers can send
            // values the form does not use.
            if (safoglia == null) return;
            //Istanzia l'oggetto: elemento stampa
            TextBlock aggiunta = new TextBlock();
            //Attribuisce dimensione label
            if (safoglia.Larghezza != 0) aggiunta.Width = MetodiModulo.ConvertiMisura(safoglia.Larghezza);
            if (safoglia.Altezza != 0) aggiunta.Height = MetodiModulo.ConvertiMisura(safoglia.Altezza);

            //Stile elemento
            aggiunta.FontFamily = new FontFamily(safoglia.Font);
            aggiunta.FontSize = safoglia.DimensioneFont;
            if (safoglia.swGrassetto) aggiunta.FontWeight = FontWeights.ExtraBold;
            if (safoglia.swCorsivo) aggiunta.FontStyle = FontStyles.Italic;
            if (safoglia.swSottolineato) aggiunta.TextDecorations = TextDecorations.Underline;
            aggiunta.Text = valore;
            aggiunta.TextAlignment = Allineamento(safoglia.Allineamento);
            aggiunta.HorizontalAlignment = HorizontalAlignment.Left;
            aggiunta.VerticalAlignment = VerticalAlignment.Top;
            //Posizione in pagina (modificata da rigo e colonna)
            aggiunta.Margin = CalcoloMargini(safoglia.PosizioneX, safoglia.PosizioneY, x, y, rigo);
            modulo.Griglia.Children.Add(aggiunta);
        }

        /// <summary>
        /// Aggiunge un rigo al dettaglio del modulo
        /// </summary>
        /// <param name="id">Numero del recordo del dettaglio di riferimento</param>
        /// <param name="valore">Il valore da inserire</param>
        public void AggiungiRigoDettaglio(int id, string valore)
        {
            //recupera i parametri del segnalibro
            var safoglia = listaparametri.FirstOrDefault(z => z.Id == id);
            if (safoglia == null) return;
            TextBlock aggiunta = new TextBlock();
            //Attribuisce dimensione label
            if (safoglia.Larghezza != 0) aggiunta.Width = MetodiModulo.ConvertiMisura(safoglia.Larghezza);
            if (safoglia.Altezza != 0) aggiunta.Height = MetodiModulo.ConvertiMisura(safoglia.Altezza);

            //Stile elemento
            aggiunta.FontFamily = new FontFamily(safoglia.Font);
            aggiunta.FontSize = safoglia.DimensioneFont;
            if (safoglia.swGrassetto) aggiunta.FontWeight = FontWeights.ExtraBold;
            if (safoglia.swCorsivo) aggiunta.FontStyle = FontStyles.Italic;
            if (safoglia.swSottolineato) aggiunta.TextDecorations = TextDecorations.Underline;
            aggiunta.Text = valore;
            aggiunta.TextAlignment = Allineamento(safoglia.Allineamento);
            aggiunta.HorizontalAlignment = HorizontalAlignment.Left;
            aggiunta.VerticalAlignment = VerticalAlignment.Top;
            //Posizione in pagina (modificata da rigo e colonna)
            aggiunta.Margin = CalcoloMargini(safoglia.PosizioneX, safoglia.PosizioneY, 0, 0, 0);
                
            modulo.Griglia.Children.Add(aggiunta);
        }
        
        /// <summary>
        /// Inserisce il segnalibro-immagine con utilizzo di cordinate X e Y
        /// </summary>
        /// <param name="idsegnalibro">Numero del segnalibro da inserire, recuperato da tabella</param>
        /// <param name="immagine">Percorso e nome della immagine da visualizzare</param>
        /// <param name="x">X colonna, 0 mette la immagine sulla prima colonna</param>
        /// <param name="y">Y riga, 0 mette la immagine sulla prima riga</param>
        public void AggiungiImmagine(int idsegnalibro, string immagine, int rigo, int x, int y)
        {
            AggiungiImmagine(rigo, idsegnalibro, immagine, x, y);
        }

        /// <summary>
        /// Inserisce il segnalibro-immagine con utilizzo di rigo
        /// </summary>
        /// <param name="idsegnalibro">Numero del segnalibro da inserire, recuperato da tabella</param>
        /// <param name="immagine">Percorso e nome della immagine da visualizzare</param>
        /// <param name="rigo">Il rigo su cui inserire la immagine, 0 mette la immagine sul primo rigo</param>
        public void AggiungiImmagine(int idsegnalibro, string immagine, int rigo)
        {
            AggiungiImmagine(rigo, idsegnalibro, immagine, 0, 0);
        }
        
        /// <summary>
        /// Inserisce il segnalibro-immagine di base
        /// </summary>
        /// <param name="idsegnalibro">Numero del segnalibro da inserire, recuperato da tabella</param>
        /// <param name="immagine">Percorso e nome della immagine da visualizzare</param>
        public void AggiungiImmagine(int idsegnalibro, string immagine)
        {
            AggiungiImmagine(0, idsegnalibro, immagine, 0, 0);
        }
        
        private void AggiungiImmagine(int rigo, int idsegnalibro, string immagine, int x, int y)
        {
            if (string.IsNullOrEmpty(immagine)) return;
            // Every detail row with this bookmark gets bridator own copy of the image.
            foreach (ModuliStampaDettaglio safoglia in listaparametri.Where(z => z.IdSegnalibro == idsegnalibro))
            {
                Image aggiunta = new Image();
                aggiunta.Source = new BitmapImage(new Uri(immagine));
                //Attribuisce dimensione label
                if (safoglia.Larghezza != 0) aggiunta.Width = MetodiModulo.ConvertiMisura(safoglia.Larghezza);
                if (safoglia.Altezza != 0) aggiunta.Height = MetodiModulo.ConvertiMisura(safoglia.Altezza);
                // rigo is turned into a vertical offset here, and CalcoloMargini converts it once
                // more; a value still between 1 and Righe is converted a second time.
                if (rigo > 0 && rigo <= parametrimodulo.Righe) rigo = (rigo - 1) * parametrimodulo.Distanza;
                aggiunta.HorizontalAlignment = HorizontalAlignment.Left;
                aggiunta.VerticalAlignment = VerticalAlignment.Top;
                aggiunta.Margin = CalcoloMargini(safoglia.PosizioneX, safoglia.PosizioneY, x, y, rigo);
                // Names repeat when the same bookmark is added twice at the same column and row.
                aggiunta.Name = "img" + x.ToString("00") + y.ToString("00");
                modulo.Griglia.Children.Add(aggiunta);
            }
        }

        public void AggiungiRiquadro(int rigo, int x, int y)
        {
            Rectangle aggiunta = new Rectangle();
            // The border has the size of a single label, placed at 1,1 inside bridator column and row
            // cell.
            aggiunta.Width = MetodiModulo.ConvertiMisura(parametrimodulo.Larghezza);
            aggiunta.Height = MetodiModulo.ConvertiMisura(parametrimodulo.Altezza);
            if (rigo > 0 && rigo <= parametrimodulo.Righe) rigo = (rigo - 1) * parametrimodulo.Distanza;
            aggiunta.HorizontalAlignment = HorizontalAlignment.Left;
            aggiunta.VerticalAlignment = VerticalAlignment.Top;
            aggiunta.Margin = CalcoloMargini(1, 1, x, y, rigo);
            aggiunta.Name = "rect" + x.ToString("00") + y.ToString("00");
            aggiunta.Stroke = Brushes.Black;
            modulo.Griglia.Children.Add(aggiunta);
        }

        public void AggiungiLabel(int id, int rigo, int x, int y)
        {
            AggiungiTesto(rigo, id, x, y);
        }
        
        public void AggiungiLabel(int id, int rigo)
        {
            AggiungiTesto(rigo, id, 0, 0);
        }

        public void AggiungiLabel(int id)
        {
            AggiungiTesto(0, id, 0, 0);
        }

        /// <summary>
        /// Adds the fixed text of every detail row with this bookmark, wrapped inside bridator width.
        /// </summary>
        private void AggiungiTesto(int rigo, int id, int x, int y)
        {
            foreach (ModuliStampaDettaglio sasegnalibro in listaparametri.Where(z => z.IdSegnalibro == id))
            {
                TextBlock aggiunta = new TextBlock();
                if (sasegnalibro.Larghezza != 0) aggiunta.Width = MetodiModulo.ConvertiMisura(sasegnalibro.Larghezza);
                if (sasegnalibro.Altezza != 0) aggiunta.Height = MetodiModulo.ConvertiMisura(sasegnalibro.Altezza);
                aggiunta.FontFamily = new FontFamily(sasegnalibro.Font);
                aggiunta.FontSize = sasegnalibro.DimensioneFont;
                if (sasegnalibro.swGrassetto) aggiunta.FontWeight = FontWeights.ExtraBold;
                if (sasegnalibro.swCorsivo) aggiunta.FontStyle = FontStyles.Italic;
                if (sasegnalibro.swSottolineato) aggiunta.TextDecorations = TextDecorations.Underline;
                aggiunta.HorizontalAlignment = HorizontalAlignment.Left;
                aggiunta.VerticalAlignment = VerticalAlignment.Top;
                aggiunta.Text = sasegnalibro.TestoFisso;
                aggiunta.TextAlignment = Allineamento(sasegnalibro.Allineamento);
                aggiunta.TextWrapping = TextWrapping.Wrap;
                aggiunta.Margin = CalcoloMargini(sasegnalibro.PosizioneX, sasegnalibro.PosizioneY, x, y, rigo);
                modulo.Griglia.Children.Add(aggiunta);
            }
        }

        /// <summary>
        /// Table units become the element's margin. Column x and repeat y move the element by whole
        /// label widths and heights; x=3 with Larghezza 500 adds 1000. A rigo from 1 to Righe moves
        /// it down (rigo-1)*Distanza; any other value is added as it stands.
        /// </summary>
        private Thickness CalcoloMargini(int posizionex, int posizioney, int x, int y, int rigo)
        {
            if (rigo > 0 && rigo <= parametrimodulo.Righe) rigo = (rigo - 1) * parametrimodulo.Distanza;
            if (x != 0) posizionex += (x - 1) * parametrimodulo.Larghezza;
            if (y != 0) posizioney += (y - 1) * parametrimodulo.Altezza;
            return new Thickness(MetodiModulo.ConvertiMisura(posizionex),MetodiModulo.ConvertiMisura(posizioney + rigo), 0, 0);
        }

        /// <summary>
        /// Any code other than "L", "C" or "R", null included, aligns to the left.
        /// </summary>
        private TextAlignment Allineamento(string allineamento)
        {
            switch (allineamento)
            {
                case "L":
                    return TextAlignment.Left;
                case "C":
                    return TextAlignment.Center;
                case "R":
                    return TextAlignment.Right;
                default:
                    return TextAlignment.Left;
            }
        }

        /// <summary>
        /// Returns false only when the bookmark is missing; a null code or "z000" leaves lingua
        /// empty but still returns true.
        /// </summary>
        public bool EsisteOggettoLingua(int idsegnalibro, out string lingua)
        {
            lingua= string.Empty;
            var paramlingua =
                listaparametri.FirstOrDefault(x => x.IdSegnalibro == idsegnalibro);
            if(paramlingua == null) return false;
            else
            {
                if (paramlingua.CodiceNazione != null && paramlingua.CodiceNazione != "z000")
                    lingua = paramlingua.CodiceNazione;
                return true;
            }
        }
    }
}
