/*
 * Maps the accounts of a budget. Each row points to one budget through IdBudgetContab, to one
 * pianoconti row through IdPianoConti and to one schedecontabili row through IdSottoconto.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class budgetcontabconti : IEntityTypeConfiguration<Libreria.Model.budgetcontabconti>
    {
        /// <summary>
        /// The budget link repeats the one declared from the budgetcontab side with the same key,
        /// so a change to either must be made in both.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.budgetcontabconti> modelBuilder)
        {
            // Parent budgetcontab 1,1 --> 0,N budgetcontabconti (budgetcontabconti_budgetcontab)
            modelBuilder.HasOne(z => z.budgetcontab).WithMany(z => z.budgetcontabconti).HasForeignKey(z => z.IdBudgetContab);

            // Parent pianoconti 1,1 --> 0,N budgetcontabconti (budgetcontabconti_pianoconti)
            modelBuilder.HasOne(z => z.pianoconti).WithMany(z => z.budgetcontabconti).HasForeignKey(z => z.IdPianoConti);

            // Parent schedecontabili 1,1 --> 0,N budgetcontabconti (budgetcontabconti_schedecontabili)
            modelBuilder.HasOne(z => z.schedecontabili).WithMany(z => z.budgetcontabconti).HasForeignKey(z => z.IdSottoconto);
        }
    }
}
