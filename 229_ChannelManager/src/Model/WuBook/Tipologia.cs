/*
 * Plain room-type record with a numeric id, code and description.
 */
using System;

namespace ChannelManager.Model.WuBook
{
    [Serializable]
    public class Tipologia
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }

    }
}
