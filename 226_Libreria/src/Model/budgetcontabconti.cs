/*
 * Maps one budgetcontab item to a pianoconti entry and a schedecontabili entry; all three keys are
 * non-nullable ints that read 0 when unset.
 */
namespace Libreria.Model
{
    public class budgetcontabconti
    {
        public int Id { get; set; }
        public int IdBudgetContab { get; set; }
        public int IdPianoConti { get; set; }
        public int IdSottoconto { get; set; }
    
        public virtual budgetcontab budgetcontab { get; set; }
        public virtual pianoconti pianoconti { get; set; }
        public virtual schedecontabili schedecontabili { get; set; }
    }
}
