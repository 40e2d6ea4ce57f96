/*
 * Holds, for a company and a year, the header values of a return: Anno, a short IdAzienda with its
 * aziende reference, and a long run of SX-coded fields, mostly nullable decimals with a few
 * nullable flags. Detail rows hang off it in dettagliosx, which the constructor starts as an empty
 * list. Every SX field is nullable, so an empty field reads null, not zero, and sums over these
 * fields must handle null explicitly.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class testatasx
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int Anno { get; set; }
        /// <summary>
        /// Property names follow the return's field codes, so renaming one breaks bridator column
        /// mapping.
        /// </summary>
        public decimal? SX001001 { get; set; }
        public decimal? SX001002 { get; set; }
        public decimal? SX001003 { get; set; }
        public decimal? SX001004 { get; set; }
        public decimal? SX001005 { get; set; }
        public decimal? SX004002 { get; set; }
        public decimal? SX004003 { get; set; }
        public decimal? SX004004 { get; set; }
        public decimal? SX004005 { get; set; }
        public decimal? SX004006 { get; set; }
        public decimal? SX004007 { get; set; }
        public decimal? SX005002 { get; set; }
        public decimal? SX005003 { get; set; }
        public decimal? SX005004 { get; set; }
        public decimal? SX005005 { get; set; }
        public decimal? SX005006 { get; set; }
        public decimal? SX005007 { get; set; }
        public decimal? SX006002 { get; set; }
        public decimal? SX006003 { get; set; }
        public decimal? SX006004 { get; set; }
        public decimal? SX006005 { get; set; }
        public decimal? SX006006 { get; set; }
        public decimal? SX006007 { get; set; }
        /// <summary>
        /// SX031001 through SX031003 are nullable bools, not decimals, so code that treats every SX
        /// field as a number must skip them.
        /// </summary>
        public bool? SX031001 { get; set; }
        public bool? SX031002 { get; set; }
        public bool? SX031003 { get; set; }
        public decimal? SX032001 { get; set; }
        public decimal? SX032002 { get; set; }
        public decimal? SX033001 { get; set; }
        public decimal? SX033002 { get; set; }
        public decimal? SX035001 { get; set; }
        public decimal? SX035002 { get; set; }
        public decimal? SX035003 { get; set; }
        public decimal? SX035004 { get; set; }
        public decimal? SX037001 { get; set; }
        public decimal? SX037002 { get; set; }
        public decimal? SX037003 { get; set; }
        public decimal? SX037005 { get; set; }
        public decimal? SX037006 { get; set; }
        public decimal? SX038001 { get; set; }
        public decimal? SX038002 { get; set; }
        public decimal? SX039001 { get; set; }
        public decimal? SX039002 { get; set; }
        public decimal? SX040001 { get; set; }
        public decimal? SX040002 { get; set; }
        public decimal? SX040003 { get; set; }
        /// <summary>
        /// swImportato is declared between the SX040 and SX047 groups but is not an SX code; loops
        /// that pick fields by reflection should filter it out by name.
        /// </summary>
        public bool? swImportato { get; set; }
        public decimal? SX047001 { get; set; }
        public decimal? SX047002 { get; set; }
        public decimal? SX047003 { get; set; }
        public decimal? SX047004 { get; set; }
        /// <summary>
        /// SX001006 through SX001009 are declared here, after SX047, apart from SX001001 through
        /// SX001005; declaration order does not follow code order, so listings must sort by name.
        /// </summary>
        public decimal? SX001006 { get; set; }
        public decimal? SX001007 { get; set; }
        public decimal? SX001008 { get; set; }
        public decimal? SX001009 { get; set; }
        /// <summary>
        /// SX004001 likewise sits here, away from SX004002 through SX004007.
        /// </summary>
        public decimal? SX004001 { get; set; }
        /// <summary>
        /// The SX002 and SX003 groups appear only in this late block.
        /// </summary>
        public decimal? SX002001 { get; set; }
        public decimal? SX002002 { get; set; }
        public decimal? SX003001 { get; set; }
        public decimal? SX003002 { get; set; }
        public decimal? SX003003 { get; set; }
        public decimal? SX003004 { get; set; }
        public decimal? SX003005 { get; set; }
        /// <summary>
        /// SX037004 is declared apart from the rest of the SX037 group, and SX047005 apart from
        /// SX047001 through SX047004.
        /// </summary>
        public decimal? SX037004 { get; set; }
        public decimal? SX047005 { get; set; }
        public decimal? SX049001 { get; set; }
        public decimal? SX049002 { get; set; }
        public decimal? SX049003 { get; set; }
        public decimal? SX049004 { get; set; }
        public decimal? SX049005 { get; set; }
        public decimal? SX049006 { get; set; }
        public decimal? SX049007 { get; set; }

        /// <summary>
        /// Single reference beside IdAzienda; the constructor leaves it null.
        /// </summary>
        public virtual aziende aziende { get; set; }
        public virtual List<dettagliosx> dettagliosx { get; set; }

        public testatasx()
        {
            this.dettagliosx = new List<dettagliosx>();
        }
    }
}
