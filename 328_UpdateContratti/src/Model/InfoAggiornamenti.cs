/*
 * Plain data holder, without change notification, for a CCNL's publication and update dates.
 */
namespace UpdateContratti.Model
{
    using System;

    public class InfoAggiornamenti
    {
        public string CCNL { get; set; }
        public DateTime? DataPubblicazione { get; set; }

        public DateTime? DataAggionamento { get; set; }

     
        
    }
}
