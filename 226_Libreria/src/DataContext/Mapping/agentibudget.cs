/*
 * Maps each budget row to its agent through IdAgente, and stores ImportoBudget as decimal(10,2),
 * which holds amounts up to 99,999,999.99 with two decimal places.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class agentibudget : IEntityTypeConfiguration<Libreria.Model.agentibudget>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.agentibudget> modelBuilder)
        {
            modelBuilder.HasOne(z => z.agenti).WithMany(z => z.agentibudget).HasForeignKey(z => z.IdAgente);
            modelBuilder.Property(x => x.ImportoBudget).HasPrecision(10, 2);
        }
    }
}
