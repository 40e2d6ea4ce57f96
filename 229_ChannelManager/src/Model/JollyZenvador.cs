/*
 * Plain serializable date range with an integer operation code; it raises no change notifications.
 */
using System;

namespace ChannelManager.Model
{
    [Serializable]
    public class JollyZenvador
    {
        public DateTime DallaData { get; set; }
        public DateTime AllaData { get; set; }
        public int Operazione { get; set; }
    }
}
