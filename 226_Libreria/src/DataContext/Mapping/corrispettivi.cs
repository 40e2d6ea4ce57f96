using System.Linq.Expressions;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

/// <summary>
/// Configures the receipt takings entity: bridator links to the business activity and the VAT code, and
/// the storage precision of the amount.
/// </summary>
public class corrispettivi: IEntityTypeConfiguration<Libreria.Model.corrispettivi>
{
public void Configure(EntityTypeBuilder<Libreria.Model.corrispettivi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziendeattivita).WithMany(z => z.corrispettivi).HasForeignKey(z => z.IdAttivita);
modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.corrispettivi).HasForeignKey(z => z.CodiceIva);
// Precision 10, scale 2 allows 8 integer digits, so the largest amount is 99,999,999.99.
modelBuilder.Property(x=>x.ImportoCorrispettivo).HasPrecision(10,2);
        }
}
