using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Configures the accounting budget header; bridator accounts and bridator monthly values both point to
    /// it through IdBudgetContab.
    /// </summary>
    public class budgetcontab : IEntityTypeConfiguration<Libreria.Model.budgetcontab>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.budgetcontab> modelBuilder)
        {
            // Many to many budgetcontab 0,N --> 0,N budgetcontabconti (budgetcontabconti_budgetcontab)
            modelBuilder.HasMany(z => z.budgetcontabconti).WithOne(z => z.budgetcontab).HasForeignKey(z => z.IdBudgetContab);

            // Many to many budgetcontab 0,N --> 0,N budgetcontabvalori (budgetcontabvalori_budgetcontab)
            modelBuilder.HasMany(z => z.budgetcontabvalori).WithOne(z => z.budgetcontab).HasForeignKey(z => z.IdBudgetContab);
        }
    }
}
