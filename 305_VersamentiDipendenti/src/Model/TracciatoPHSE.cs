/*
 * Holds one employee row for the PHSE Excel export. FileExcelPHSE writes its fields into columns A
 * to R in declaration order, with DataAssunzione as a short date and ComuneResidenza used as a key
 * to look up the municipality's description. NettoConvenuto is text, while the other amounts are
 * decimals.
 */
using System;

namespace VersamentiDipendenti.Model
{
    public class TracciatoPHSE
    {
        public string CodiceFiscale { get; set; }
        public string Nominativo { get; set; }
        public DateTime DataAssunzione { get; set; }
        public string ResponsabileDiretto { get; set; }
        public string Qualifica { get; set; }
        public string Livello { get; set; }
        public decimal MinimoTabellare { get; set; }
        public decimal Scatti { get; set; }
        public decimal Superminimo { get; set; }
        public decimal EDR { get; set; }
        public decimal Retribuzionemensile { get; set; }
        public decimal RAL { get; set; }
        public string NettoConvenuto { get; set; }
        public decimal RimborsiVarie { get; set; }
        public decimal LordoMese { get; set; }
        public decimal Netto { get; set; }
        public string Mansioni { get; set; }
        public string ComuneResidenza { get; set; }



    }
}
