/*
 * One customer's non-zero open balance, as LeggiSaldo reads it.
 */
namespace GestioneInterventi.Model;

public class Sospesi
{ 
    public int IdClifor {  get; set; }
    public decimal Saldo { get; set; }
}
