namespace TabelleIrpef
{
    /// <summary>
    /// The busy sign that the panel can show while the municipal rates load: a bar that runs until
    /// it is removed.
    /// </summary>
    public class CircularProgressBar : System.Windows.Controls.ProgressBar
    {
        public CircularProgressBar()
        {
            IsIndeterminate = true;
            Height = 16;
        }
    }
}
