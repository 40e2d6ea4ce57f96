/*
 * Plain data record keyed by a string CodiceCatastale, with a Descrizione, many nullable numeric
 * and string codes, and two child lists, sedienti and irpefcomunale. The class has no behavior
 * apart from its constructor, which gives both lists an empty instance so that a new object can be
 * iterated without a null check.
 */
using System;

namespace Libreria.Model;

public class comuni
{
    public string CodiceCatastale { get; set; }

    public string Descrizione { get; set; }

    /// <summary>
    /// IdProvince and CodiceIstat recur with the suffixes 103, 107, 110 and 111. Each pair is a
    /// separate nullable short, and null means no value was set for that pair.
    /// </summary>
    public Nullable<short> IdProvince { get; set; }

    public Nullable<short> CodiceIstat { get; set; }

    public Nullable<short> IdProvince103 { get; set; }

    public Nullable<short> CodiceIstat103 { get; set; }

    public Nullable<short> IdProvince107 { get; set; }

    public Nullable<short> CodiceIstat107 { get; set; }

    public Nullable<int> Cap { get; set; }

    public Nullable<byte> ZonaTariffaria { get; set; }

    public string CodiceIso2 { get; set; }

    public string CodiceIso3 { get; set; }

    public Nullable<short> CodiceErario { get; set; }

    public Nullable<byte> LunghezzaPartitaIva { get; set; }

    public string CodiceAuto { get; set; }

    public string CodiceIntra { get; set; }

    public Nullable<short> CodiceNazioneEpt { get; set; }

    public Nullable<bool> swBlackList { get; set; }

    public Nullable<int> CodiceDmag { get; set; }

    public string TipoAggiornamento { get; set; }

    public string CodiceTuriweb { get; set; }

    public Nullable<short> IdProvince110 { get; set; }

    public Nullable<short> CodiceIstat110 { get; set; }

    public Nullable<short> IdProvince111 { get; set; }

    public Nullable<short> CodiceIstat111 { get; set; }

    public string CodiceTurismatica { get; set; }

    public string CodiceTrento { get; set; }

    public Nullable<byte> Continente { get; set; }

    public Nullable<short> CodiceCampania { get; set; }

    public virtual System.Collections.Generic.List<sedienti> sedienti { get; set; }
    public virtual System.Collections.Generic.List<irpefcomunale> irpefcomunale { get; set; }

    /// <summary>
    /// Both lists start empty rather than null, but the public setters can still replace them with
    /// null.
    /// </summary>
    public comuni() {
        this.sedienti = new System.Collections.Generic.List<sedienti>();
        this.irpefcomunale = new System.Collections.Generic.List<irpefcomunale>();
    }
}
