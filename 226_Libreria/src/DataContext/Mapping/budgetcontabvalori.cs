/*
 * Maps the budget values. Each row belongs to one company through IdAzienda and to one budget
 * through IdBudgetContab. It carries a Budget column plus twelve columns, Budget01 to Budget12,
 * all sized as whole numbers.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class budgetcontabvalori : IEntityTypeConfiguration<Libreria.Model.budgetcontabvalori>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.budgetcontabvalori> modelBuilder)
        {
            // Parent aziende 1,1 --> 0,N budgetcontabvalori (budgetcontabvalori_aziende)
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.budgetcontabvalori).HasForeignKey(z => z.IdAzienda);

            // Parent budgetcontab 1,1 --> 0,N budgetcontabvalori (budgetcontabvalori_budgetcontab)
            modelBuilder.HasOne(z => z.budgetcontab).WithMany(z => z.budgetcontabvalori).HasForeignKey(z => z.IdBudgetContab);

            // Precision 10 with scale 0 stores no decimal places, so each value is a whole number
            // of up to ten digits, at most 9999999999.
            modelBuilder.Property(x => x.Budget).HasPrecision(10, 0);
            // Budget01 to Budget12 share that size, and a new numbered column would need its own
            // line to get it.
            modelBuilder.Property(x => x.Budget01).HasPrecision(10, 0);
            modelBuilder.Property(x => x.Budget02).HasPrecision(10, 0);
            modelBuilder.Property(x => x.Budget03).HasPrecision(10, 0);
            modelBuilder.Property(x => x.Budget04).HasPrecision(10, 0);
            modelBuilder.Property(x => x.Budget05).HasPrecision(10, 0);
            modelBuilder.Property(x => x.Budget06).HasPrecision(10, 0);
            modelBuilder.Property(x => x.Budget07).HasPrecision(10, 0);
            modelBuilder.Property(x => x.Budget08).HasPrecision(10, 0);
            modelBuilder.Property(x => x.Budget09).HasPrecision(10, 0);
            modelBuilder.Property(x => x.Budget10).HasPrecision(10, 0);
            modelBuilder.Property(x => x.Budget11).HasPrecision(10, 0);
            modelBuilder.Property(x => x.Budget12).HasPrecision(10, 0);
        }
    }
}
