/*
 * Makes each table entry a dependent of one table type through the foreign key IdTipitabelle, so
 * one type can own many entries.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tabelle : IEntityTypeConfiguration<Libreria.Model.tabelle>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tabelle> modelBuilder){
			modelBuilder.HasOne(z => z.tipitabelle).WithMany(z => z.tabelle).HasForeignKey(z => z.IdTipitabelle);
        }
    }
}
