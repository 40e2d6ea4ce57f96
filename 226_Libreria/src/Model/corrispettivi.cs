/*
 * Amount row per aziendeattivita, Sezionale and DataCorrispettivi, with a CodiceIva linked to
 * codiciiva. Its ImportoCorrispettivo is nullable, so null differs from zero.
 */
using System;

namespace Libreria.Model;

public class corrispettivi
{
    public int Id { get; set; }

    public int IdAttivita { get; set; }

    public int Sezionale { get; set; }

    public System.DateTime DataCorrispettivi { get; set; }

    public string CodiceIva { get; set; }

    public Nullable<decimal> ImportoCorrispettivo { get; set; }

    public virtual aziendeattivita aziendeattivita { get; set; }
    public virtual codiciiva codiciiva { get; set; }
}
