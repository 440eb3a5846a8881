using System.Runtime.InteropServices;

partial class Module
{
	#region Types

	// converter state, read and written by offset:
	//   +0 (cleared by initConverter), +255 output file path (to +511), +512 convert option,
	//   +516 table of input file names (sbyte*), +262660 pitch size, +262664 number of textures
	[StructLayout(LayoutKind.Sequential, Size = 262668)]
	public struct GTFConverter
	{
	}

	// a loaded DDS texture:
	//   +0 image data (the file past its 128-byte header), +8 format, +12 bytes per pixel,
	//   +16 width, +20 height, +24 depth (0 unless volume), +28 mipmap count, +32 face count,
	//   +36 six faces of sixteen int image slots, each the image's offset from the image data,
	//   +420 its CellUtilDDSPixelFormat
	[StructLayout(LayoutKind.Sequential, Size = 452)]
	public struct CellUtilDDSTexture
	{
	}

	// the DDS pixel format block: +0 size, +4 flags, +8 FourCC, +12 RGB bit count,
	//   +16 red mask, +20 green mask, +24 blue mask, +28 alpha mask
	[StructLayout(LayoutKind.Sequential, Size = 32)]
	public struct CellUtilDDSPixelFormat
	{
	}

	// +0 version, +4 size of all textures, +8 number of textures
	[StructLayout(LayoutKind.Sequential, Size = 12)]
	public struct CellGtfFileHeader
	{
	}

	// +0 index, +4 offset to texture, +8 texture size, +12 gcm format, +13 mipmap count,
	// +14 dimension, +15 cube map, +16 remap, +20 width, +22 height, +24 depth,
	// +26 location, +27 padding, +28 pitch, +32 offset
	[StructLayout(LayoutKind.Sequential, Size = 36)]
	public struct CellGtfTextureAttribute
	{
	}

	// the C runtime's FILE, only ever handled through a pointer
	public struct _iobuf
	{
	}

	#endregion
}
