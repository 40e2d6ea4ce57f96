using System;

namespace Controlli
{
    /// <summary>
    /// Button of a PannelloBottoni; the panel runs its Evento on click.
    /// </summary>
    public class BottonePannello : Button
    {
        public Action Evento { get; set; }

        public BottonePannello() : base()
        {
        }
    }
}
