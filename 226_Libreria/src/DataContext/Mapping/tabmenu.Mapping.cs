/*
 * Declares the primary key Id and ties each menu row to a module and a program, while rows in
 * menuprofili point back to it through IdMenu.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tabmenu : IEntityTypeConfiguration<Libreria.Model.tabmenu>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tabmenu> modelBuilder){
			modelBuilder.HasKey(z => z.Id);
modelBuilder.HasOne(z => z.moduli).WithMany(z => z.tabmenu).HasForeignKey(z => z.IdModulo);
modelBuilder.HasOne(z => z.programmi).WithMany(z => z.tabmenu).HasForeignKey(z => z.IdProgramma);
modelBuilder.HasMany(z => z.menuprofili).WithOne(z => z.tabmenu).HasForeignKey(z => z.IdMenu);
        }
    }
}
