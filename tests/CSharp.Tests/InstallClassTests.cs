using System;
using System.IO;
using Xunit;

// The setup program's part (001_InstallClass/example) run against InstallClass.Commit.
// Needs MONO_IOMAP=all, as the README's test command sets it.
public class InstallClassTests
{
	static string NewFolder()
	{
		string folder = Path.Combine(Path.GetTempPath(), "InstallClassTests", Guid.NewGuid().ToString("N"));
		Directory.CreateDirectory(folder);
		return folder;
	}

	[Fact]
	public void CommitCopiesDatabaseIntoNewDataFolderAndKeepsAnExistingOne()
	{
		string package = NewFolder(), systemDrive = NewFolder();
		File.WriteAllText(Path.Combine(package, "RhythmSales"), "shipped");
		string tempRhythmDB = Path.Combine(Path.GetTempPath(), "RhythmDB");
		Directory.CreateDirectory(tempRhythmDB);
		Environment.SetEnvironmentVariable("SystemDrive", systemDrive);

		Setup.Run(package);

		string data = Path.Combine(systemDrive, "ObdeVia", "RhythmSales", "RhythmSales");
		Assert.Equal("shipped", File.ReadAllText(data));
		Assert.False(Directory.Exists(tempRhythmDB));

		File.WriteAllText(data, "customers");
		Setup.Run(package);
		Assert.Equal("customers", File.ReadAllText(data));
	}

	[Fact]
	public void CommitSwallowsAFailedCopy()
	{
		string emptyPackage = NewFolder(), systemDrive = NewFolder();
		Environment.SetEnvironmentVariable("SystemDrive", systemDrive);

		Setup.Run(emptyPackage);

		Assert.True(Directory.Exists(Path.Combine(systemDrive, "ObdeVia", "RhythmSales")));
		Assert.False(File.Exists(Path.Combine(systemDrive, "ObdeVia", "RhythmSales", "RhythmSales")));
	}
}
