/*
 * Links two agenti rows, an agent and a sub-agent, through the separate keys IdAgente and
 * IdSubAgente, and fixes the precision of AliquotaProvvigione.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class agentisubagenti : IEntityTypeConfiguration<Libreria.Model.agentisubagenti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.agentisubagenti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.agenti).WithMany(z => z.agentisubagenti).HasForeignKey(z => z.IdAgente);
            modelBuilder.HasOne(z => z.agenti_IdSubAgente).WithMany(z => z.agentisubagenti_IdSubAgente).HasForeignKey(z => z.IdSubAgente);
            // decimal(4,2) leaves only two integer digits, so the largest value it can hold is
            // 99.99.
            modelBuilder.Property(x => x.AliquotaProvvigione).HasPrecision(4, 2);
        }
    }
}
