/*
 * A plain data holder with auto-properties and no change notification or validation; the amount is
 * carried as a decimal and in two string forms.
 */
using System;

namespace AccontiCedolini.Model
{
    public class Accontistampa
    {
        public string NomeDipendente { get; set; }
        public int ProgressivoAssunzione { get; set; }
        public string NomeAzienda { get; set; }
        public decimal Importo { get; set; }
        public string ImportoCifre { get; set; }
        public string ImportoLettere { get; set; }
        public string MeseRiferimento { get; set; }
        public DateTime DataEmissione { get; set; }
    }
}
