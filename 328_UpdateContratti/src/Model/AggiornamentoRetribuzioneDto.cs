/*
 * Holds the data of one uploaded pay-update file: the reseller it belongs to, upload time, logical
 * and physical names, notes and file ids.
 */
using System;

namespace UpdateContratti.Model
{
    public class AggiornamentoRetribuzioneDto 
    {
        public string Id { get; set; }
        public string IdRivenditore { get; set; }
        public DateTime DataCaricamento { get; set; }
        public string NomeLogico { get; set; }
        public string NomeFisico { get; set; }
        public string Note { get; set; }
        public string IdFile { get; set; }
        public string NomeSeo { get; set; }
    }
}
