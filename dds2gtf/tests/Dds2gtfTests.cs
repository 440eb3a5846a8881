using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using Xunit;

public class Dds2gtfTests : IDisposable
{
	readonly string dir = Path.Combine(Path.GetTempPath(), "dds2gtf-" + Guid.NewGuid().ToString("N"));

	public Dds2gtfTests() { Directory.CreateDirectory(dir); }

	public void Dispose() { Directory.Delete(dir, true); }

	// A DDS file: "DDS ", the 124-byte header, then the images (texel bytes counting up from 1).
	// A depth above 0 makes a volume.
	string WriteDds(string name, int width, int height, int mipmaps, string fourCC, int imageBytes, int depth = 0)
	{
		var header = new byte[128];
		Action<int, uint> put = (o, v) => BitConverter.GetBytes(v).CopyTo(header, o);
		put(0, 0x20534444);
		put(4, 124);
		put(8, 0x1007 | (mipmaps > 1 ? 0x20000u : 0) | (depth > 0 ? 0x800000u : 0));
		put(12, (uint)height);
		put(16, (uint)width);
		put(24, (uint)depth);
		put(28, (uint)mipmaps);
		put(112, depth > 0 ? 0x200000u : 0);
		put(76, 32);
		if (fourCC != null)
		{
			put(80, 4);
			put(84, BitConverter.ToUInt32(fourCC.Select(c => (byte)c).ToArray(), 0));
		}
		else
		{
			put(80, 0x41);
			put(88, 32);
			put(92, 0xFF0000); put(96, 0xFF00); put(100, 0xFF); put(104, 0xFF000000);
		}
		string path = Path.Combine(dir, name);
		File.WriteAllBytes(path, header.Concat(Enumerable.Range(1, imageBytes).Select(i => (byte)i)).ToArray());
		return path;
	}

	static string Run(params string[] args)
	{
		var start = new ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dds2gtf.exe"),
		                                 string.Join(" ", args.Select(a => "\"" + a + "\"")))
		{ UseShellExecute = false, RedirectStandardOutput = true };
		using (var process = Process.Start(start))
		{
			var output = process.StandardOutput.ReadToEndAsync();
			// a heap overrun can leave the converter hung in its abort
			if (!process.WaitForExit(30000))
			{
				process.Kill();
				throw new TimeoutException("dds2gtf " + start.Arguments);
			}
			return output.Result;
		}
	}

	static uint BE32(byte[] b, int o) { return (uint)(b[o] << 24 | b[o + 1] << 16 | b[o + 2] << 8 | b[o + 3]); }
	static int BE16(byte[] b, int o) { return b[o] << 8 | b[o + 1]; }

	[Fact]
	public void LinearA8R8G8B8WithMipmapsKeepsTheBasePitch()
	{
		// 4x2 then 2x1: 32 + 8 bytes
		string dds = WriteDds("argb.dds", 4, 2, 2, null, 40);
		Run(dds);
		byte[] gtf = File.ReadAllBytes(Path.ChangeExtension(dds, ".gtf"));

		Assert.Equal(256, gtf.Length);
		Assert.Equal(128u, BE32(gtf, 4));                 // size of all textures
		Assert.Equal(1u, BE32(gtf, 8));                   // number of textures
		Assert.Equal(0u, BE32(gtf, 12));                  // index
		Assert.Equal(128u, BE32(gtf, 16));                // offset to texture
		Assert.Equal(48u, BE32(gtf, 20));                 // 2 rows + 1 row at the base pitch of 16
		Assert.Equal(0xA5, gtf[24]);                      // A8R8G8B8 | linear
		Assert.Equal(2, gtf[25]);                         // mipmaps
		Assert.Equal(2, gtf[26]);                         // 2D
		Assert.Equal(0xAA1Bu, BE32(gtf, 28));             // remap: A, R, G, B from bytes 3, 2, 1, 0
		Assert.Equal(4, BE16(gtf, 32));
		Assert.Equal(2, BE16(gtf, 34));
		Assert.Equal(1, BE16(gtf, 36));
		Assert.Equal(16u, BE32(gtf, 40));                 // pitch
		Assert.Equal(Enumerable.Range(1, 32).Select(i => (byte)i), gtf.Skip(128).Take(32));
		Assert.Equal(Enumerable.Range(33, 8).Select(i => (byte)i).Concat(new byte[8]), gtf.Skip(160).Take(16));
	}

	[Fact]
	public void Dxt5KeepsItsBlocksAndIsPaddedTo128()
	{
		// power of 2, 8x4 (2x1 blocks) then 4x2 and 2x1 (1 block each): 64 bytes, mipmaps packed
		string dds = WriteDds("pow2.dds", 8, 4, 3, "DXT5", 64);
		Run(dds);
		byte[] gtf = File.ReadAllBytes(Path.ChangeExtension(dds, ".gtf"));

		Assert.Equal(256, gtf.Length);
		Assert.Equal(128u, BE32(gtf, 4));
		Assert.Equal(64u, BE32(gtf, 20));
		Assert.Equal(0x88, gtf[24]);                      // DXT5
		Assert.Equal(0u, BE32(gtf, 40));
		Assert.Equal(Enumerable.Range(1, 64).Select(i => (byte)i).Concat(new byte[64]), gtf.Skip(128));

		// not a power of 2, 12x8 (3x2 blocks) then 6x4 (2x1 blocks): linear block rows at the base pitch
		dds = WriteDds("linear.dds", 12, 8, 2, "DXT5", 128);
		Run(dds);
		gtf = File.ReadAllBytes(Path.ChangeExtension(dds, ".gtf"));

		Assert.Equal(384, gtf.Length);
		Assert.Equal(256u, BE32(gtf, 4));
		Assert.Equal(144u, BE32(gtf, 20));                // 2 block rows + 1 at the base pitch of 48
		Assert.Equal(0xA8, gtf[24]);                      // DXT5 | linear
		Assert.Equal(48u, BE32(gtf, 40));
		Assert.Equal(Enumerable.Range(1, 96).Select(i => (byte)i), gtf.Skip(128).Take(96));
		Assert.Equal(Enumerable.Range(97, 32).Select(i => (byte)i).Concat(new byte[16]), gtf.Skip(224).Take(48));
		Assert.All(gtf.Skip(272), b => Assert.Equal(0, b));
	}

	[Fact]
	public void SwizzleSwitchWritesTexelsInSwizzledOrder()
	{
		string dds = WriteDds("swizzle.dds", 4, 2, 1, null, 32);
		Run("-s", dds);
		byte[] gtf = File.ReadAllBytes(Path.ChangeExtension(dds, ".gtf"));

		Assert.Equal(0x85, gtf[24]);                      // A8R8G8B8, swizzled
		Assert.Equal(0u, BE32(gtf, 40));                  // no pitch
		// texels (x, y): (0,0) (1,0) (0,1) (1,1) (2,0) (3,0) (2,1) (3,1)
		int[] order = { 0, 1, 4, 5, 2, 3, 6, 7 };
		Assert.Equal(order.SelectMany(t => Enumerable.Range(t * 4 + 1, 4)).Select(i => (byte)i), gtf.Skip(128).Take(32));
	}

	[Fact]
	public void ForcePitch64PadsTheRowsTheSizeAndTheHeaderAlike()
	{
		// 3x2: rows of 12 bytes at a pitch of 64
		string dds = WriteDds("force.dds", 3, 2, 1, null, 24);
		Run("-f", dds);
		byte[] gtf = File.ReadAllBytes(Path.ChangeExtension(dds, ".gtf"));

		Assert.Equal(256, gtf.Length);
		Assert.Equal(128u, BE32(gtf, 20));
		Assert.Equal(64u, BE32(gtf, 40));
		Assert.Equal(Enumerable.Range(1, 12).Select(i => (byte)i).Concat(new byte[52]), gtf.Skip(128).Take(64));
		Assert.Equal(Enumerable.Range(13, 12).Select(i => (byte)i).Concat(new byte[52]), gtf.Skip(192));
	}

	[Fact]
	public void VolumeKeepsItsBasePitchAndIsSwizzledWhole()
	{
		// 4x4, 2 slices of 64 bytes
		string dds = WriteDds("volume.dds", 4, 4, 1, null, 128, 2);
		string aligned = Path.Combine(dir, "aligned.gtf");
		Run("-a", "64", "-o", aligned, dds);
		byte[] gtf = File.ReadAllBytes(aligned);

		Assert.Equal(256, gtf.Length);
		Assert.Equal(128u, BE32(gtf, 20));
		Assert.Equal(3, gtf[26]);                         // 3D
		Assert.Equal(2, BE16(gtf, 36));
		Assert.Equal(16u, BE32(gtf, 40));                 // counted at the base pitch
		Assert.Equal(Enumerable.Range(1, 128).Select(i => (byte)i), gtf.Skip(128));

		Run("-s", dds);
		gtf = File.ReadAllBytes(Path.ChangeExtension(dds, ".gtf"));
		// texels 0-3: (0,0,0) (1,0,0) (0,1,0) (1,1,0), then slice 1's (0,0)
		Assert.Equal(Enumerable.Range(65, 4).Select(i => (byte)i), gtf.Skip(128 + 4 * 4).Take(4));
	}

	[Fact]
	public void HalfFloatComponentsAreWrittenBigEndian()
	{
		// FourCC 113, A16B16G16R16F: 2x1, 8 bytes a texel
		string dds = WriteDds("half.dds", 2, 1, 1, "q\0\0\0", 16);
		Run(dds);
		byte[] gtf = File.ReadAllBytes(Path.ChangeExtension(dds, ".gtf"));

		Assert.Equal(0xBA, gtf[24]);                      // W16_Z16_Y16_X16_FLOAT | linear
		Assert.Equal(new byte[] { 2, 1, 4, 3, 6, 5, 8, 7, 10, 9, 12, 11, 14, 13, 16, 15 }, gtf.Skip(128).Take(16));
	}

	[Fact]
	public void ReportSwitchesPrintTheHeaderAndTheFailure()
	{
		string dds = WriteDds("report.dds", 2, 1, 1, null, 8);
		string[] lines = Run("-V", "-d", dds).Split(new[] { '\n' }, StringSplitOptions.RemoveEmptyEntries);
		byte[] gtf = File.ReadAllBytes(Path.ChangeExtension(dds, ".gtf"));

		// -V: the -v line, then the attribute as the header holds it
		Assert.StartsWith(dds + ": 2x1, 1 mipmaps", lines[0]);
		Assert.EndsWith(", pitch " + BE32(gtf, 40) + ", offset " + BE32(gtf, 44), lines[1]);
		// -d: the 12-byte file header and the 36-byte attribute, as written
		Assert.Equal(3, lines.Length - 2);
		Assert.Equal(string.Join(" ", gtf.Take(16).Select(b => b.ToString("x2"))), lines[2]);

		// -e: a failed run says that the output was not written
		string bad = Path.Combine(dir, "bad.dds");
		File.WriteAllBytes(bad, new byte[4]);
		Assert.EndsWith(Path.ChangeExtension(bad, ".gtf") + ": not written\n", Run("-e", bad));
		Assert.DoesNotContain("not written", Run("-e", dds));
	}

	[Fact]
	public void OutputSwitchNamesTheFile()
	{
		string dds = WriteDds("in.dds", 4, 2, 1, null, 32);
		string output = Path.Combine(dir, "named.gtf");
		Run("-o", output, dds);

		Assert.Equal(256, File.ReadAllBytes(output).Length);
		Assert.False(File.Exists(Path.ChangeExtension(dds, ".gtf")));

		// a path longer than the converter's 257-byte field is refused, not copied past it
		string longer = Path.Combine(dir, new string('a', 120), new string('b', 120), "out.gtf");
		Assert.Contains("output file path too long", Run(dds, "-o", longer));
		Assert.Equal(new[] { dds, output }, Directory.GetFileSystemEntries(dir).OrderBy(f => f));
	}

	[Fact]
	public void UnknownSwitchOrUnreadableInputWritesNothing()
	{
		string dds = WriteDds("x.dds", 4, 2, 1, null, 32);
		Assert.Contains("usage", Run("-bogus", dds));
		Assert.False(File.Exists(Path.ChangeExtension(dds, ".gtf")));

		string missing = Path.Combine(dir, "missing.dds");
		Run(missing);
		Assert.Equal(new[] { dds }, Directory.GetFiles(dir));
	}
}
