using System;

namespace ChannelManager.Model
{
    /// <summary>
    /// One scheduler run, with bridator time and outcome text.
    /// </summary>
    [Serializable]
    public class LogScheduler
    {
        public DateTime DataOra { get; set; }
        public string Esito { get; set; }
    }
}
