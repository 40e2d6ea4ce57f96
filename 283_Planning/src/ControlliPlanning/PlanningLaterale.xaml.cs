using System;
using System.Windows.Controls;
using Planning.Model;
using Planning.VVModel;

namespace Planning.ControlliPlanning
{
    /// <summary>
    /// The rooms column of the planning: one row a room of model.ListaCamere, as high as a
    /// calendar row, below a space as high as the calendar's month and day headers.
    /// </summary>
    public partial class PlanningLaterale : UserControl
    {
        private PlanningVVM model;

        public PlanningLaterale(PlanningVVM model)
        {
            InitializeComponent();
            this.model = model;
            model.ScrolllateraleChanged += model_ScrolllateraleChanged;
            model.CoefficienteZoomChanged += model_CoefficienteZoomChanged;
            scrollLaterale.ScrollChanged += scrollLaterale_ScrollChanged;
            Refresh();
        }

        private void model_ScrolllateraleChanged(object sender, ScrollChangedEventArgs e)
        {
            if (sender != this)
                scrollLaterale.ScrollToVerticalOffset(e.VerticalOffset);
        }

        private void scrollLaterale_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // The wheel over the rooms scrolls the calendar too.
            if (e.VerticalChange != 0)
                model.ScrolllateraleChangedEvent(this, e);
        }

        private void model_CoefficienteZoomChanged(object sender, EventArgs e)
        {
            Refresh();
        }

        /// <summary>Rebuilds the rows, so that a new row height or font takes effect.</summary>
        public void Refresh()
        {
            cnv.Height = model.AltezzaPerCoefficiente * 2;
            stkVisualizza.Children.Clear();
            foreach (Camera camera in model.ListaCamere)
            {
                var riga = new DatiCameraLateralePlanning(camera, model.dimensionefont.Value);
                riga.Height = model.AltezzaPerCoefficiente;
                stkVisualizza.Children.Add(riga);
            }
        }

        public void Update()
        {
            foreach (DatiCameraLateralePlanning riga in stkVisualizza.Children)
                riga.Update();
        }

        private DatiCameraLateralePlanning GetRiga(int idcamera)
        {
            foreach (DatiCameraLateralePlanning riga in stkVisualizza.Children)
                if ((int)riga.Tag == idcamera)
                    return riga;
            return null;
        }

        public void SetTooltip(int idcamera, string tooltip)
        {
            GetRiga(idcamera)?.SetToolTip(tooltip);
        }

        /// <summary>The room's code and its text (campo2) in the column beside the calendar.</summary>
        public void SetDati(int idcamera, string campo1, string campo2)
        {
            DatiCameraLateralePlanning riga = GetRiga(idcamera);
            if (riga == null) return;
            riga.txtCamera.Text = campo1;
            riga.txtTipologia.Text = campo2;
            riga.UpdateForeground();
        }

        /// <summary>The room's code, its type (shown in assignment) and its text (campo3).</summary>
        public void SetDati(int idcamera, string campo1, string campo2, string campo3)
        {
            DatiCameraLateralePlanning riga = GetRiga(idcamera);
            if (riga == null) return;
            riga.txtCamera.Text = campo1;
            riga.txtttip.Text = campo2;
            riga.txtTipologia.Text = campo3;
            riga.UpdateForeground();
        }

        public void NascondiCamere()
        {
            foreach (DatiCameraLateralePlanning riga in stkVisualizza.Children)
                riga.NascondiCamera();
        }

        public void SettaAssegnazione()
        {
            foreach (DatiCameraLateralePlanning riga in stkVisualizza.Children)
                riga.SettaAssegnazione();
        }

        public void RemoveBinding()
        {
            foreach (DatiCameraLateralePlanning riga in stkVisualizza.Children)
                riga.RemoveBinding();
        }
    }
}
