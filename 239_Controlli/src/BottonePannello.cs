using System;

namespace Controlli
{
    /// <summary>
    /// Button carrying an Action in Evento, which nothing in this class calls.
    /// </summary>
    public class BottonePannello : Button
    {
        public Action Evento { get; set; }

        public BottonePannello() : base()
        {
        }
    }
}
