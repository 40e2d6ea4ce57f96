/*
 * Builds the side cell of one camera's planning row. The constructor binds the control to the
 * Model.Camera, colours its two boxes from the camera's colour strings and uses getforecolor to
 * pick black or white text for each. Later calls change the cell in place: they hide either box,
 * switch to the assignment layout with txtttip, or recompute the text colour. The camera Id is
 * stored in Tag.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace Planning.ControlliPlanning
{
    /// <summary>
    /// Logica di interazione per DatiCameraLateralePlanning.xaml
    /// </summary>
    public partial class DatiCameraLateralePlanning : UserControl
    {
        Model.Camera camera = new Model.Camera();
        public DatiCameraLateralePlanning(Model.Camera camera, double dimensionefont)
        {
            this.InitializeComponent();
            this.camera = camera;
            this.DataContext = this.camera;
            // The resource colour wins whenever it is non-null. A null or empty result falls back
            // to White, so BrushConverter never receives an empty string here.
            var colore = this.camera.ColoreRisorsa == null ? this.camera.ColoreTipologia : this.camera.ColoreRisorsa;
            if (string.IsNullOrEmpty(colore))
                colore = "White";
            var colorecamera = this.camera.ColoreTipologia == null ? "White" : this.camera.ColoreTipologia;
            txtCamera.Background = (SolidColorBrush)(new BrushConverter().ConvertFromString(colore));
            txtTipologia.Background = (SolidColorBrush)(new BrushConverter().ConvertFromString(colorecamera));
            txtCamera.FontSize = dimensionefont;

            txtCamera.Foreground = this.getforecolor(txtCamera.Background);

            // Freezing makes this brush unmodifiable. SettaAssegnazione later puts this same brush
            // on txtttip.
            txtCamera.Background.Freeze();
            txtTipologia.FontSize = dimensionefont;
            txtTipologia.Foreground = this.getforecolor(txtTipologia.Background);

            // The description tooltip appears only for these two LicenzaUso values, and only when
            // a description exists.
            if ((Libreria.InfoGlobali.LicenzaUso == "609" || Libreria.InfoGlobali.LicenzaUso == "838") && !string.IsNullOrEmpty(camera.Descrizione))
                txtCamera.ToolTip = string.Concat("Camera ", camera.Codice, Environment.NewLine, camera.Descrizione);
            this.Tag = camera.Id;
            if (Libreria.InfoGlobali.LicenzaUso == "1015")
            {
                this.txtCamera.Width = 75;
                this.txtTipologia.Width = 75;
            }
        }

        /// <summary>
        /// Chooses the text colour by HSL lightness, (max+min)/2 of the normalised R, G and B. A
        /// lightness of 0.5 or less gives white, and above that gives black. Pure red (255,0,0)
        /// gives (1+0)/2 = 0.5, so white; White gives 1, so black. The cast throws if the brush is
        /// not a SolidColorBrush.
        /// </summary>
        private Brush getforecolor(Brush b)
        {

            var returnbrush = Brushes.Black;
            var colore = ((SolidColorBrush)b).Color;
            var r = ((decimal)colore.R / 255);
            var g = ((decimal)colore.G / 255);
            var bcolore = ((decimal)colore.B / 255);
            var max = r;
            var min = r;
            if (g > max)
                max = g;
            if (bcolore > max)
                max = bcolore;
            if (g < min)
                min = g;
            if (bcolore < min)
                min = bcolore;
            var l = (max + min) / 2;
            returnbrush = l <= 0.5m ? Brushes.White : Brushes.Black;
            return returnbrush;


        }

        public void SetToolTip(string tooltip)
        {
            this.ToolTip = tooltip;
        }
        public void NascondiCamera()
        {
            this.txtCamera.Visibility = Visibility.Collapsed;
        }

        public void NascondiTipologia()
        {
            this.txtTipologia.Visibility = Visibility.Collapsed;
        }

        public void Update()
        {
            this.txtCamera.UpdateLayout();
            this.txtCamera.Background.Freeze();
            this.txtTipologia.UpdateLayout();
            this.txtCamera.Background.Freeze();
        }

        /// <summary>
        /// Switches to the assignment layout: txtttip appears next to the tipology box and shares
        /// the camera box's background brush.
        /// </summary>
        public void SettaAssegnazione()
        {
            this.txtttip.Width = 50;
            this.txtTipologia.Width = 100;
            this.txtttip.Visibility = Visibility.Visible;
            this.txtttip.Background = this.txtCamera.Background;
        }


        internal void RemoveBinding()
        {
            var exp = this.txtCamera.GetBindingExpression(Controlli.TextBox.TextProperty);
            exp = null;
            var expt = this.txtTipologia.GetBindingExpression(Controlli.TextBox.TextProperty);
            expt = null;
        }


        /// <summary>
        /// One foreground, computed from the tipology background, goes to all three boxes, even
        /// when txtCamera has a different resource colour.
        /// </summary>
        public void UpdateForeground()
        {
            var colore = this.getforecolor(this.txtTipologia.Background);

            this.txtTipologia.Foreground = colore;
            this.txtCamera.Foreground = colore;
            this.txtttip.Foreground = colore;
        }
    }
}
