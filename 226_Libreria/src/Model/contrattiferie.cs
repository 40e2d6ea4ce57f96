/*
 * Record belonging to one contratti, with a Descrizione, a Tipo, an optional DataAnzianita and
 * four numbered groups, 1 to 4, of AnniAnzianita, Giorni and Ore. Every value in the groups is a
 * nullable int, so an unused group stays null. rapportilavorovarianti refers to it through two
 * separate relations, and each relation has its own list.
 */
using System;

namespace Libreria.Model;

public class contrattiferie
{
    public int Id { get; set; }

    public int IdContratto { get; set; }

    public string Descrizione { get; set; }

    public Nullable<int> AnniAnzianita1 { get; set; }

    public Nullable<int> Giorni1 { get; set; }

    public Nullable<int> Ore1 { get; set; }

    public Nullable<int> AnniAnzianita2 { get; set; }

    public Nullable<int> Giorni2 { get; set; }

    public Nullable<int> Ore2 { get; set; }

    public Nullable<int> AnniAnzianita3 { get; set; }

    public Nullable<int> Giorni3 { get; set; }

    public Nullable<int> Ore3 { get; set; }

    public Nullable<int> AnniAnzianita4 { get; set; }

    public Nullable<int> Giorni4 { get; set; }

    public Nullable<int> Ore4 { get; set; }

    public Nullable<System.DateTime> DataAnzianita { get; set; }

    public string Tipo { get; set; }

    public virtual contratti contratti { get; set; }
    /// <summary>
    /// Both lists hold the same type. One gathers rapportilavorovarianti rows that reference this
    /// record through IdContrattiFerie, and the other gathers rows that reference it through
    /// IdContrattiPermessi, so one row can appear in both lists.
    /// </summary>
    public virtual System.Collections.Generic.List<rapportilavorovarianti> rapportilavorovarianti_IdContrattiFerie { get; set; }
    public virtual System.Collections.Generic.List<rapportilavorovarianti> rapportilavorovarianti_IdContrattiPermessi { get; set; }
    /// <summary>
    /// Both lists start empty instead of null.
    /// </summary>
    public contrattiferie() {
        rapportilavorovarianti_IdContrattiFerie = new System.Collections.Generic.List<rapportilavorovarianti>();
        rapportilavorovarianti_IdContrattiPermessi = new System.Collections.Generic.List<rapportilavorovarianti>();
    }
}
