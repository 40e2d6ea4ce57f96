/*
 * Lets an Image control be rotated, zoomed and dragged by changing a group of render transforms.
 * RenderTransformImmagini must run first: it installs a TransformGroup holding a scale, a
 * translation and a rotation, in that order. Every other method casts RenderTransform back to that
 * group and finds its pieces, the zoom methods by position 0 and the others by type.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace Libreria
{
    public class EffettiImmagini: ZENRELORModel
    {
        static public void RenderTransformImmagini(Image ImgImmagine)
        {
            TransformGroup Tgruppo = new TransformGroup();
            ScaleTransform Tscale = new ScaleTransform();
            // The scale must stay first, because both ZoomImmagine overloads read Children[0]
            // directly.
            Tgruppo.Children.Add(Tscale);
            TranslateTransform TTrasl = new TranslateTransform();
            Tgruppo.Children.Add(TTrasl);
            RotateTransform TRot = new RotateTransform();
            Tgruppo.Children.Add(TRot);
            ImgImmagine.RenderTransform = Tgruppo;
        }
        static public void RotazioneImmagine(Image ImgImmagine,Slider sldrotazione)
        {
            var rt = (RotateTransform)((TransformGroup)ImgImmagine.RenderTransform).Children.First(tr => tr is RotateTransform);
            rt.Angle = sldrotazione.Value;
            // The rotation turns around the fixed point (10,10) in the image's own coordinates,
            // not around its centre.
            rt.CenterX = 10.0;
            rt.CenterY = 10.0;
        }
        static public decimal ZoomImmagine(Image ImgImmagine, int delta)
        {
            TransformGroup transformGroup = (TransformGroup)ImgImmagine.RenderTransform;
            ScaleTransform transform = (ScaleTransform)transformGroup.Children[0];
            decimal variazione = (decimal)transform.ScaleX;
            decimal variazionez = (decimal)transform.ScaleY;
            // Each wheel step changes the scale by 0.2 in the direction of delta's sign only; e.g.
            // scale 1.0 becomes 1.2.
            double z = delta > 0 ? .2 : -.2;
            variazione += (decimal)z;
            variazionez += (decimal)z;
            // The new scale is applied only if it is non-zero and at most 2; the computed value is
            // returned even when it is not applied.
            if (variazione != 0)
                if (variazione <= 2)
                {
                    transform.ScaleX = (double)FunzioniNumeriche.Arrotonda(variazione, 10);
                    transform.ScaleY = (double)FunzioniNumeriche.Arrotonda(variazionez, 10);
                }
            return variazione;
        }

        static public void ZoomImmagine(Image ImgImmagine, double valoreslider)
        {
            TransformGroup transformGroup = (TransformGroup)ImgImmagine.RenderTransform;
            ScaleTransform transform = (ScaleTransform)transformGroup.Children[0];
            // The slider value is a percentage: 150 gives scale 1.5 on both axes.
            double v = valoreslider / 100;
            transform.ScaleX = v;
            transform.ScaleY = v;
        }
        static public void CatturaPosizioneMouse(Image ImgImmagine, Point start, Point origin, Point posizioneborder)
        {
            ImgImmagine.CaptureMouse();
            var tt = (TranslateTransform)((TransformGroup)ImgImmagine.RenderTransform).Children.First(tr => tr is TranslateTransform);
            start = posizioneborder;
            origin = new Point(tt.X, tt.Y);
        }
        static public void RilascioPosizioneMouse(Image ImgImmagine)
        {
            ImgImmagine.ReleaseMouseCapture();
        }
        static public void SpostaImmagine(Image ImgImmagine, Point start, Point origin, Point posizioneborder)
        {
            // Moves the image only while it holds the mouse capture taken in
            // CatturaPosizioneMouse.
            if (!ImgImmagine.IsMouseCaptured) return;
            var tt = (TranslateTransform)((TransformGroup)ImgImmagine.RenderTransform).Children.First(tr => tr is TranslateTransform);
            // New offset is origin minus (start − current): origin (0,0), start (100,100) and
            // current (130,110) give translation (30,10).
            Vector v = start - posizioneborder;
            tt.X = origin.X - v.X;
            tt.Y = origin.Y - v.Y;
        }
    }
}
