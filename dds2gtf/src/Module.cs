/*
 * Converts DDS textures into GTF data. It binds C runtime functions and keeps the converter state
 * in a raw memory block that is read at fixed byte offsets. From that state it sizes each
 * texture's output, fills the GTF file and texture headers, reverses their words for the other
 * byte order, and rearranges pixels into swizzled order. Control enters through initConverter,
 * which clears the block and parses the command line, then convert, which checks the inputs,
 * applies any custom pitch and hands the table of input paths to dds2gtf_output_to_file. Most
 * sizing and header choices read the g_ globals that setConvertOption and dds2gtf_set_pitch_size
 * set.
 */
using System;
using System.Runtime.InteropServices;
using System.Security;

partial class Module
{
	#region C runtime

	/// <summary>
	/// Bindings to the C runtime in msvcrt.dll using the cdecl convention; string arguments are
	/// NUL-terminated byte strings, and memory from _strdup or malloc is released with free.
	/// </summary>
	[DllImport("msvcrt.dll", EntryPoint = "_strdup", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe sbyte* strdup(sbyte* str);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern int tolower(int c);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe uint strlen(sbyte* str);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int atoi(sbyte* str);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int strncmp(sbyte* str1, sbyte* str2, uint count);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe sbyte* strncpy(sbyte* dest, sbyte* src, uint count);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe sbyte* strcat(sbyte* dest, sbyte* src);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int strcmp(sbyte* str1, sbyte* str2);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern void exit(int status);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void free(void* ptr);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* memset(void* dest, int value, uint count);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void perror(sbyte* message);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* malloc(uint size);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int fclose(_iobuf* stream);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe uint fwrite(void* buffer, uint size, uint count, _iobuf* stream);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe _iobuf* fopen(sbyte* filename, sbyte* mode);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void* memcpy(void* dest, void* src, uint count);

	/// <summary>
	/// _swab copies n bytes while swapping each adjacent pair, so with n of 4 the bytes A B C D
	/// become B A D C; callers here pass the same buffer as source and destination.
	/// </summary>
	[DllImport("msvcrt.dll", EntryPoint = "_swab", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe void swab(sbyte* src, sbyte* dest, int n);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int fputc(int c, _iobuf* stream);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int ftell(_iobuf* stream);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe int fseek(_iobuf* stream, int offset, int origin);

	[DllImport("msvcrt.dll", CallingConvention = CallingConvention.Cdecl)]
	[SuppressUnmanagedCodeSecurity]
	public static extern unsafe uint fread(void* buffer, uint size, uint count, _iobuf* stream);

	#endregion

	#region Convert Option

	// file option parsing -------------------------------------------------------------

	public static unsafe GTFConverter* initConverter(GTFConverter* converter)
	{
		*(sbyte*)converter = 0;
		*((sbyte*)converter + 255) = 0;            // output file path
		*(int*)((sbyte*)converter + 262664) = 0;   // number of textures
		*(int*)((sbyte*)converter + 512) = 0;      // convert option
		*(int*)((sbyte*)converter + 262660) = 0;   // pitch size

		// The block is used at fixed offsets: byte 255 starts the output path, 512 holds the
		// option bits, 262660 the pitch and 262664 the input count. A zero first path byte marks
		// the path unset, so kp later derives one.
		return converter;
	}

	// parse */*.dds command line -------------------------------------------------
	public static unsafe GTFConverter* initConverter(GTFConverter* converter,
	                                                 int argc,
	                                                 sbyte** argv)
	{
		*(sbyte*)converter = 0;
		*((sbyte*)converter + 255) = 0;            // output file path
		*(int*)((sbyte*)converter + 262664) = 0;   // number of textures
		*(int*)((sbyte*)converter + 512) = 0;      // convert option

		// kj fills the input table, option bits, pitch and output path; on failure ks frees the
		// input names already copied, then the process exits with status 1. This overload leaves
		// the pitch field alone, which is why Main runs both.
		if(kj(converter, argc, argv) < 0)
		{
			// abort with invalid param
			ks(converter);
			exit(1);
		}

		return converter;
	}
	
	/// <summary>
	/// Returns 1 for the ASCII digits '0' to '9' and 0 for every other byte.
	/// </summary>
	public static int isDigit(sbyte c)
	{
		int value;
		if((c >= '0') && (c <= '9'))
		{
			value = 1;
		}
		else
		{
			value = 0;
		}
		return value;
	}
	
	
	// output file path sets here: < 0 when it is longer than its field (to +511)
	public static unsafe int setOutputFilePath(GTFConverter* converter,
	                                           sbyte* path)
	{
		sbyte* p = path;
		sbyte c;

		// The path field runs from byte 255 to 511, 257 bytes, so a path of up to 256 characters
		// fits with its NUL; longer paths are rejected before any byte is written.
		if(strlen(path) > 256)
		{
			Console.WriteLine("dds2gtf: output file path too long");
			return -1;
		}

		// o is the distance from path to the field, so o + p addresses the field byte matching p;
		// the loop copies each byte including the final NUL, then stops.
		sbyte* o = (sbyte*) (((sbyte*) converter + 255) - (long)path);
		do
		{
			c = *p;
			*(o + (long) p) = c;
			p++;
		}
		while(c!=0);

		return 0;
	}
	#endregion
	
	#region Convert Texture
	/// <summary>
	/// Raises x to the power p by repeated multiplication, e.g. x 2 and p 10 give 1024; p of 0
	/// gives 1, and results past 32 bits wrap.
	/// </summary>
	public static unsafe uint power(GTFConverter* converter, uint x, uint p)
	{
		uint n = 1;
		if( 0 < p )
		{
			uint i = p;
			do {
				n = n*x;
				i = i-1;
			} while( i > 0);
		}
		
		return n;
	}

	public static unsafe void convert(GTFConverter* converter)
	{
		// kp opens every input and settles the output path; if it fails the input names are freed
		// and nothing is written.
		if(kp(converter) < 0)
		{
			// abort with error
			ks(converter);
			return;
		}

		// custom pitch size
		if(((uint)(*(int*)((sbyte*)converter + 512)) & 128) != 0)
		{
			uint pitch_size = (uint)(*(int*)((sbyte*)converter + 262660));
			if(pitch_size > 0)
			{
				dds2gtf_set_pitch_size(pitch_size);
			}
		}

		// Byte 516 starts the table of input path pointers that kj filled, in command-line order.
		dds2gtf_output_to_file((sbyte**)((sbyte*)converter + 516 /* ddsFilePtr */),
		                       *(int*)((sbyte*)converter + 262664) /* numberOfTextures */,
		                       (sbyte*) converter + 255 /* output file path */,
		                       (uint)(*(int*)((sbyte*)converter + 512)) /* convert option */);
		

	}

	/// <summary>
	/// Rounds x up to a multiple of pad, e.g. alignSize(300, 128) = 384; pad must not be 0.
	/// </summary>
	public static uint alignSize(uint x, uint pad)
	{
		return ((((x + pad) - 1) / pad) * pad);
	}

	/// <summary>
	/// Sums kv's results for every mip level of every face, passing the running total as the
	/// destination offset so each level lands after the previous one. The DDS block is read at
	/// fixed offsets: 16 width, 20 height, 28 mip count and 32 face count. Image pointers start at
	/// 36, with 64 bytes per face and 4 bytes per mip level.
	/// </summary>
	public static unsafe uint convert2DTexture(byte* dst,
	                                           CellUtilDDSTexture* dds,
	                                           uint dummy_components)
	{
		uint outputSize = 0;
		int mip_index;
		byte* image;
		uint width = (uint)(*(int*)((byte*)dds + 16));
		
		uint faces;			
		for(faces = 0; faces < (uint)(*(int*)((byte*)dds + 32)); faces++)
		{				
			uint height = (uint)(*(int*)((byte*)dds + 20));
			uint width2  = (uint)(*(int*)((byte*)dds + 16));
			// mip maps
			for (mip_index = 0 ; (uint)mip_index < (uint)(*(int*)((byte*)dds + 28)); mip_index++)
			{
				// Example: face 1, mip 2 reads the entry at 36 + 64 + 8 = 108.
				image = (byte*)(*(int*)((byte*)dds + 36 + (int) (faces*64) + mip_index*4));
				outputSize += kv(dds, image, width2, height, 1, width, dst, outputSize, dummy_components, 1);
				// Each level halves width and height but stops at 1, so an 8x2 texture gives
				// levels 8x2, 4x1, 2x1, 1x1.
				if(width2 != 1)
				{
					width2 = width2/2;
				}
				if(height != 1)
				{
					height = height/2;
				}
			}

			// Unless packing, each swizzled or S3TC face is padded to a 128-byte boundary, so the
			// next face starts aligned.
			if ((g_FlagPack == 0)&&
					((g_FlagSwizzle != 0 && isSwizzlable( dds )!= 0) || (isS3TC( dds ) != 0)))
			{
				// padding the size to 128
				outputSize = alignSize(outputSize, 128);
			}
			
		}
		return outputSize;
	}
	
	/// <summary>
	/// A nonzero depth at offset 24 marks a volume texture, which goes to kx; every other texture
	/// goes through convert2DTexture.
	/// </summary>
	public static unsafe uint convertTexture(byte* dst,
	                                         CellUtilDDSTexture* dds,
	                                         uint dummy_components)
	{
		uint ret;
		if((uint)(*(int*)((byte*)dds + 24)) > 0)
		{
			ret = kx(dst, dds, dummy_components);
		}
		else
		{
			ret = convert2DTexture(dst, dds, dummy_components);
		}
		return ret;
	}
	#endregion
	
	#region Program Options

	/// <summary>
	/// Copies each option bit into its global: 1 swizzle, 2 error report, 4 verbose, 8 debug dump,
	/// 16 unnormalize, 32 pack, 64 detailed verbose, 128 align pitch, 256 force pitch 64. These are
	/// the same bits kj assigns to the switches.
	/// </summary>
	public static void setConvertOption(uint option)
	{
		if((option & 1) != 0)
		{
			g_FlagSwizzle = 1;
		}
		else
		{
			g_FlagSwizzle = 0;
		}

		if ((option & 32) != 0)
		{
			g_FlagPack = 1;
		}
		else
		{
			g_FlagPack = 0;
		}

		if ((option & 16) != 0)
		{
			g_FlagUnnormalize = 1;
		}
		else
		{
			g_FlagUnnormalize = 0;
		}

		if ((option & 4) != 0)
		{
			g_VerboseMode = 1;
		}
		else
		{
			g_VerboseMode = 0;
		}

		if ((option & 64) != 0)
		{
			g_DetailedVerboseMode = 1;
		}
		else
		{
			g_DetailedVerboseMode = 0;
		}

		if ((option & 2) != 0)
		{
			g_ErrorReport = 1;
		}
		else
		{
			g_ErrorReport = 0;
		}

		if ((option & 256) != 0)
		{
			g_FlagForcePitch64 = 1;
		}
		else
		{
			g_FlagForcePitch64 = 0;
		}


		// Clearing bit 128 also zeroes g_AlignPitchSize, while g_OriginalAlignPitchSize keeps the
		// last size given to dds2gtf_set_pitch_size.
		if ((option & 128) != 0)
		{
			g_FlagAlignPitch = 1;
		}
		else
		{
			g_FlagAlignPitch = 0;

			// reset pitch size
			g_AlignPitchSize = 0;
		}

		if ((option & 8) != 0)
		{
			g_DebugDump = 1;
		}
		else
		{
			g_DebugDump = 0;
		}
	}


	// dds2gtf_set_pitch_size(uint pitch_size)
	// the convert option passed to dds2gtf_output_to_file must
	// include the align pitch flag (1 << 7)
	public static void dds2gtf_set_pitch_size(uint pitch_size)
	{
		// Sets both the working copy and the kept copy of the pitch.
		g_AlignPitchSize = pitch_size;
		g_OriginalAlignPitchSize = pitch_size;
	}

	#endregion
	
	/// <summary>
	/// Same rounding as alignSize, e.g. roundUp(10, 4) = 12; a pad of 1 returns x unchanged.
	/// </summary>
	public static uint roundUp(uint x, uint pad)
	{
		return ((((x + pad) - 1) / pad) * pad);
	}
	
	/// <summary>
	/// x &amp; (x - 1) clears the lowest set bit, so the result is zero only for powers of two; 0
	/// also passes, which lets a depth of 0 count as a power of two.
	/// </summary>
	public static int isPowOf2(uint x)
	{
		return ((x & (x - 1)) == 0) ? 1 : 0;
	}
	
	/// <summary>
	/// Exchanges the two 16-bit halves of *x; after swab has swapped the bytes within each half,
	/// this completes a full 4-byte reversal.
	/// </summary>
	public unsafe static void swap(uint* x)
	{
		*x = (*x <<16 | *x >>16);
	}
	
	#region header
	/// <summary>
	/// Reverses the byte order of the three 32-bit words at offsets 0, 4 and 8: swab turns A B C D
	/// into B A D C, and swap then gives D C B A.
	/// </summary>
	public unsafe static void swapEndianHeader( CellGtfFileHeader *gtf_header )

	{
		swab( (sbyte*) gtf_header, (sbyte*) gtf_header, 4 );

		swap( (uint*) gtf_header );
		swab( (sbyte*) gtf_header + 4, (sbyte*) gtf_header + 4, 4 );

		swap( (uint*)((sbyte*) gtf_header + 4) );

		swab( (sbyte*) gtf_header + 8, (sbyte*) gtf_header + 8, 4 );

		swap( (uint*)((sbyte*) gtf_header + 8) );

	}		
	
	/// <summary>
	/// Reverses each multi-byte attribute field: the 32-bit words at 0, 4, 8, 16, 28 and 32 and the
	/// 16-bit fields at 20, 22 and 24. The single-byte fields at 12 to 15 and 26 have no byte order
	/// to change.
	/// </summary>
	public unsafe static void swapEndianAttribute( CellGtfTextureAttribute *gtf_attrib )
	{
		swab( (sbyte*)gtf_attrib, (sbyte*) gtf_attrib, 4 );

		swap( (uint*) gtf_attrib);

		swab( (sbyte*) gtf_attrib + 4, (sbyte*) gtf_attrib + 4, 4 );

		swap( (uint*) ( (sbyte*) gtf_attrib + 4 ) );

		swab( (sbyte*) gtf_attrib + 8, (sbyte*) gtf_attrib + 8, 4 );

		swap( (uint*) ( (sbyte*) gtf_attrib + 8 ) );
		swab( (sbyte*) gtf_attrib + 12, (sbyte*) gtf_attrib + 12, 1 );

		swab( (sbyte*) gtf_attrib + 13, (sbyte*) gtf_attrib + 13, 1 );
		swab( (sbyte*) gtf_attrib + 14, (sbyte*) gtf_attrib + 14, 1 );
		swab( (sbyte*) gtf_attrib + 15, (sbyte*) gtf_attrib + 15, 1 );

		swab( (sbyte*) gtf_attrib + 16, (sbyte*) gtf_attrib + 16, 4 );

		swap( (uint*) ( (sbyte*) gtf_attrib + 16 ) );
		swab( (sbyte*) gtf_attrib + 20, (sbyte*) gtf_attrib + 20, 2 );

		swab( (sbyte*) gtf_attrib + 22, (sbyte*) gtf_attrib + 22, 2 );

		swab( (sbyte*) gtf_attrib + 24, (sbyte*) gtf_attrib + 24, 2 );

		swab( (sbyte*) gtf_attrib + 28, (sbyte*) gtf_attrib + 28, 4 );

		swap( (uint*) ( (sbyte*) gtf_attrib + 28 ) );
		swab( (sbyte*) gtf_attrib + 26, (sbyte*) gtf_attrib + 26, 1 );
		swab( (sbyte*) gtf_attrib + 32, (sbyte*) gtf_attrib + 32, 4 );

		swap( (uint*) ( (sbyte*) gtf_attrib + 32 ) );

	}
	
	public unsafe static void headerAttribEndianSwap( CellGtfFileHeader *gtf_header, CellGtfTextureAttribute *gtf_attrib )
	{
		int i;
		// The texture count is read before swapEndianHeader runs, because afterwards the word at
		// offset 8 holds it in the other byte order.
		int fileCount = *(int*)((sbyte*)gtf_header + 8);
	
		/* Endian Swap GTF header. */
		swapEndianHeader( gtf_header );
		

		/* Endian Swap GTF Texture Attributes.  */
		for ( i = 0; i < fileCount; i++ )
		{
			swapEndianAttribute( gtf_attrib + i );
		}
	}		
	#endregion
	
	/// <summary>
	/// Counts leading zero bits by halving the search: each nonzero upper part shifts x down and
	/// lowers c. Traces: x = 1 gives 31, x = 256 gives 23, and x = 0 gives 32.
	/// </summary>
	public static uint clz(uint x)
	{
		uint c;
		uint val;
		uint ret;
		c = 32;
		val = x >> 16;
		if(val != 0)
		{
			c = c - 16;
			x = val;
		}
		val = x >> 8;
		if(val != 0)
		{
			c = c - 8;
			x = val;
		}
		val = x >> 4;
		if(val != 0)
		{
			c = c - 4;
			x = val;
		}
		val = x >> 2;
		if(val != 0)
		{
			c = c - 2;
			x = val;
		}
		val = x >> 1;
		// Here x is at most 3: values 2 and 3 have one more significant bit than 1, so they give c
		// - 2; 1 gives c - 1 and 0 gives c.
		if(val != 0)
		{
			ret = c - 2;
		}
		else
		{
			ret = c - x;
		}
		
		return ret;
	}
	
	/// <summary>
	/// Floor of the base-2 logarithm, e.g. log2(256) = 31 - 23 = 8 and log2(3) = 1.
	/// </summary>
	public static uint log2(uint x)
	{
		return (31 - clz(x));
	}
	
	/// <summary>
	/// Returns 1, 3 or 5 for the three S3TC formats and 0 otherwise, so callers test nonzero for
	/// any S3TC format and != 1 for the kinds with 16-byte blocks.
	/// </summary>
	public unsafe static int isS3TC(CellUtilDDSTexture* dds)
	{
		// DXT1 = 0x83f1,
		// DXT3 = 0x83f2,
		// DXT5 = 0x83f3
		uint fmt = (uint)(*(int*)((byte*)dds + 8));
		int ret;
		switch(fmt)
		{
			case 0x83f1:
				ret = 1;
				break;
			
			case 0x83f2:
				ret = 3;
				break;				

			case 0x83f3:
				ret = 5;
				break;
			
			default:
				ret = 0;
				break;
		}
		return ret;
	}
	/// <summary>
	/// Tests the width at offset 16 and the height at offset 20.
	/// </summary>
	public unsafe static int isDimensionPowerOf2(CellUtilDDSTexture* dds)
	{
		int ret;
		if((isPowOf2( (uint)(*(int*)((byte*)dds + 16))) != 0) && 
		    (isPowOf2( (uint)(*(int*)((byte*)dds + 20))) != 0))
		{
			ret = 1;
		}
		else
		{
			ret = 0;
		}
		
		return ret;
	}
	
	/// <summary>
	/// Depth sits at offset 24; a 2D texture's 0 passes because isPowOf2(0) is 1.
	/// </summary>
	public unsafe static int isDepthPowerOf2(CellUtilDDSTexture* dds)
	{
		int ret;
		if(isPowOf2( (uint)(*(int*)((byte*)dds + 24))) != 0)
		{
			ret = 1;
		}
		else
		{
			ret = 0;
		}

		return ret;
	}
	
	/// <summary>
	/// S3TC formats are never swizzled; other formats qualify only with power-of-two width, height
	/// and depth and a format from the list below.
	/// </summary>
	public unsafe static int isSwizzlable(CellUtilDDSTexture* dds)
	{
		int result;
		if (isS3TC(dds) != 0)
		{
			result = 0;
		}
		else if (isDimensionPowerOf2(dds) == 0)
		{
			result = 0;
		}
		else if (isDepthPowerOf2(dds) == 0)
		{
			result = 0;
		}
		else
		{
			uint fmt = (uint)(*(int*)((byte*)dds + 8));
			switch (fmt)
			{
			case 113:
			case 116:
			case 0xC0FFEE:
			case 0xC0FFEF:
			case 0xC0FFF3:
			case 0xC0FFF4:
			case 0xC0FFF5:
			case 0xC0FFF7:
			case 0xC0FFF8:
			case 0xC0FFFA:
			case 0xC0FFFB:
			case 0xC0FFFC:
			case 0xC0FFFD:
				result = 1;
				break;
			
			default:
				result = 0;
				break;
			}
		}
		
		return result;
	}
			
	/// <summary>
	/// True for formats 111 to 114 and 116.
	/// </summary>
	public static int isFloatTexture(uint format)
	{
		int ret;
		if((format >= 111) &&
		   ((format <= 114) || (format == 116)))
		{
			ret = 1;
		}
		else
		{
			ret = 0;
		}
		return ret;
	}
	
	/// <summary>
	/// Predicts the texture data size from the DDS fields and the g_ flags. Volume textures add
	/// every depth slice of every mip level, with depth halving per level; other textures add every
	/// mip level of every face.
	/// </summary>
	public unsafe static uint getGTFOutputFilesize(CellUtilDDSTexture* dds,
	                                               uint dummy_component)
	{
		uint outputSize = 0;
		uint rowSize;
		
		uint width = (uint)(*(int*)((byte*)dds + 16));
		uint depth;
		uint height;
		uint width2;
		
		int isS3tcTexture;
		uint ii;
		// volume texture
		if((uint)(*(int*)((byte*)dds + 24)) > 0)
		{
			depth = (uint)(*(int*)((byte*)dds + 24));
			width2 = (uint)(*(int*)((byte*)dds + 16));
			height = (uint)(*(int*)((byte*)dds + 20));
			
			uint index;
			for(index = 0; index < (uint)(*(int*)((byte*)dds + 28)); index++)
			{
				isS3tcTexture = isS3TC( dds );
		
				for(ii = 0; ii < depth; ii++)
				{
					// volume
					if(isS3tcTexture > 0)
					{
						if(isDimensionPowerOf2( dds ) != 0)
						{
							outputSize += (uint) getImageSize( width2, height, dummy_component, (uint)(*(int*)((byte*)dds + 8)));
							
							outputSize = roundUp( outputSize, 1 );
						}
						else
						{
							// Non-power-of-two S3TC slices are sized from the base width and
							// height rounded up to 4, not from the halved mip size.
							outputSize += (uint) getImageSize( roundUp( width, 4 ), roundUp( height, 4 ), dummy_component, (uint)(*(int*)((byte*)dds + 8)));
						}					
					}
					else
					{
						if((g_FlagSwizzle != 0)&&
						    (isSwizzlable( dds ) != 0))
						{
							outputSize += (uint) getImageSize( width2, height, dummy_component, (uint)(*(int*)((byte*)dds + 8)));

							outputSize = roundUp( outputSize, 1 );
						}
						else
						{
							// Linear slices use the base width at every level.
							outputSize += (uint) getImageSize( width, height, dummy_component, (uint)(*(int*)((byte*)dds + 8)));

							outputSize = roundUp( outputSize, 1 );
						}
					}
				} // creating volume
				
				// Non-power-of-two S3TC levels are padded to a whole row of blocks: for DXT1 with
				// width 10, roundUp(10, 4) = 12, which is 3 blocks of 8 bytes, so rowSize is 24.
				if((isS3TC( dds ) != 0)&&
				    (isDimensionPowerOf2( dds ) == 0))
				{
					int n;

					if(isS3tcTexture != 1)
					{
						n = 16;
					}
					else
					{
						n = 8;
					}
					
					rowSize = ((roundUp( width, 4 ) + 3) / 4) * (uint)n;
					outputSize = roundUp( outputSize, rowSize );
				}
				else if((g_FlagSwizzle != 0) &&
						  (isSwizzlable( dds ) != 0))
				{
					outputSize = roundUp( outputSize, 1 );
				}
				else
				{
					outputSize = roundUp( outputSize, 1 );
				}

				// proceed to next MIP map level.
				// Because of half-float, mipmap can't have float caluation
				//  width_of_mip *0.5f might result as 63.999 etc in this case, using uint is best
				if(width2 != 1)
				{
					width2  = width2 /2;
				}
				if(height!= 1)
				{
					height = height/2;
				}
				if(depth != 1)
				{
					depth = depth/2;
				}
			} // creating all mipmaps

		} // end of volume texture processing
		else
		{
			// Cube Map textures.
			// 1 MIP of a face.
			// each face is logically separate textures.
			uint i;
			
			uint face;
			
			// for all faces
			for(face = 0; face < (uint)(*(int*)((byte*)dds + 32)); face++)
			{
				width2 = (uint)(*(int*)((byte*)dds + 16));
				height = (uint)(*(int*)((byte*)dds + 20));
		
				// Faces after the first start on a 128-byte boundary when swizzled or S3TC; this
				// check does not look at g_FlagPack.
				if(face > 0)
				{
					if(((g_FlagSwizzle != 0) && (isSwizzlable(dds) != 0 ) || 
					     (isS3TC( dds )!= 0)))
					{
						outputSize = roundUp( outputSize, 128 );
					}
				}
			
		
				// 1 face, creating mip maps
				for(i = 0; i < (uint)(*(int*)((byte*)dds + 28)); i++)
				{
					isS3tcTexture = isS3TC(dds);
					if(isS3tcTexture>0)
					{
						if(isDimensionPowerOf2(dds) != 0)
						{
							outputSize += (uint) getImageSize(width2, height, dummy_component, (uint)(*(int*)((byte*)dds + 8)));
						}
						else 
						{
							// With an aligned pitch, each row of 4x4 blocks takes g_AlignPitchSize
							// bytes: a height of 10 rounds to 12, giving 3 block rows.
							if(g_FlagAlignPitch != 0)
							{
								//we need pitch for one row, not width
								outputSize += g_AlignPitchSize * ((roundUp(height, 4) + 3) / 4);
							}
							else
							{
								outputSize += (uint) getImageSize(roundUp(width,4),roundUp(height,4), dummy_component, (uint)(*(int*)((byte*)dds + 8)));
							}
						}
					}
					else
					{
						if((g_FlagSwizzle != 0)&&
						    (isSwizzlable( dds ) != 0))
						{
							outputSize += (uint) getImageSize( width2, height, dummy_component, (uint)(*(int*)((byte*)dds + 8)) );
						}
						else
						{
							// Each linear row takes g_AlignPitchSize bytes, so a level costs the
							// pitch times its height.
							if(g_FlagAlignPitch != 0)
							{
								// we need pitch instead of width
								// use that
								outputSize += g_AlignPitchSize*height;
							}
							else
							{
								outputSize += (uint) getImageSize( width, height, dummy_component, (uint)(*(int*)((byte*)dds + 8)) );	
							}
						}
					}
					
					if(width2 != 1)
					{
						width2 = width2/2;
					}
					if(height != 1)
					{
						height = height/2;
					}
				} // MIP level
				
			}// faces
		} // this path == 1 face for cube map
		
		return outputSize;
	}
	
	/// <summary>
	/// Takes the format from getGcmFormat, sets 0x20 for a linear layout and sets 0x40 when
	/// unnormalize is nonzero. S3TC textures stay without 0x20 only with power-of-two dimensions;
	/// other formats stay without it only when swizzle is requested and isSwizzlable allows it.
	/// </summary>
	public unsafe static byte getGcmTextureFormat(CellUtilDDSTexture* dds,
	                                              byte swizzle,
	                                              byte unnormalize)
	{
		byte gcmFormat = getGcmFormat((uint)(*(int*)((byte*)dds + 8)));
		byte ret;
		if(isS3TC( dds ) != 0)
		{
			if(isDimensionPowerOf2( dds ) != 0)
			{
				ret = gcmFormat;
			}
			else
			{
				// linear DXT
				ret = (byte)(gcmFormat | 0x20);
			}
		}
		else
		{
			if((swizzle != 0)&&
			    (isSwizzlable( dds ) != 0))
			{
				ret = gcmFormat;
			}
			else
			{
				ret = (byte)(gcmFormat | 0x20);
			}
		}

		if(unnormalize != 0)
		{
			ret = (byte)(ret | 0x40);
		}
		return ret;
	}

	/// <summary>
	/// Returns the source row pitch minus g_AlignPitchSize, so a positive result means the source
	/// rows are wider than the aligned pitch. The field at offset 12 serves as bytes per pixel,
	/// with 3 counted as 4: width 100 at 4 bytes gives 400. S3TC rows count blocks, so DXT1 with
	/// width 10 gives 3 blocks of 8, 24 bytes.
	/// </summary>
	public unsafe static int testPitch(CellUtilDDSTexture* dds)
	{
		int s3tc, bpp;
		int srcPitch = 0;
		
		int tgtPitch = (int)g_AlignPitchSize;

		bpp = 0;
		s3tc = 0;
		if(*(int*)((byte*)dds + 12) == 3 )
		{
			bpp = 4;
		}
		else
		{
			bpp = *(int*)((byte*)dds + 12);
		}
		s3tc = isS3TC( dds );
		if(s3tc > 0)
		{
			int blockSize;
			if(s3tc != 1)
			{
				blockSize = 16;
			}
			else
			{
				blockSize = 8;
			}
			srcPitch = (int) ((uint)(*(int*)((byte*)dds + 16) + 3 )/4 * (uint)blockSize);
		}
		else
		{
			srcPitch = *(int*)((byte*)dds + 16) * bpp;
		}
		
		return srcPitch - tgtPitch;
	}
	
	/// <summary>
	/// Writes the three header words at offsets 0, 4 and 8; packed output puts the 'PACK' tag where
	/// the version would go.
	/// </summary>
	public unsafe static void setupFileHeader( CellGtfFileHeader *header, uint Version, uint Size, uint numAttribute)
	{
	    if ( g_FlagPack != 0 )
	    {
			// 'PACK'
	        *(int*) header = 1346454347;
		}
	    else
	    {
	        *(int*) header  = (int) Version;
	    }

	    *(int*)((byte*)header + 4) = (int) Size;
	    *(int*)((byte*)header + 8) = (int) numAttribute;
	}
	
	/// <summary>
	/// Fills one texture attribute record from the DDS fields.
	/// </summary>
	public unsafe static void setupTextureHeader(CellGtfTextureAttribute* gtf_attrib,
	                                             CellUtilDDSTexture* dds,
	                                             uint index,
	                                             uint OffsetToTex,
	                                             uint textureSize,
	                                             byte swizzle,
	                                             byte unnormalize)
	{

		*((int*) gtf_attrib) = (int) index;
		
		// This must be aligned to 128byte from begining of the file. 
		*(int*)((byte*)gtf_attrib + 4) = (int) OffsetToTex;
		
		*(int*)((byte*)gtf_attrib + 8) = (int) textureSize;

		// gcm format(GCM_TEXTURE_LN or _SZ | etc)
		*((byte*) gtf_attrib + 12) = getGcmTextureFormat(dds, swizzle, unnormalize);
		
		// MipCount
		*((sbyte*) gtf_attrib + 13) = (sbyte) (*(int*)((byte*)dds + 28));
		
		// texture dimension
		sbyte dimension;
		// A depth of 0 marks a 2D texture; any other depth makes it 3D.
		if((uint)(*(int*)((byte*)dds + 24)) <= 0)
		{
			dimension = 2;
		}
		else
		{
			dimension = 3;
		}
		*((sbyte*) gtf_attrib + 14) = dimension;

		// cube map
		if ( *(int*)((byte*)dds + 32) == 6 )
		{
			*((bool*) gtf_attrib + 15) = true;
		}
		else
		{
			*((bool*) gtf_attrib + 15) = false;
		}
	
		*(int*)((byte*)gtf_attrib + 16) = (int) getRemap( dds );
	
		*(short*)((byte*)gtf_attrib + 20) = (short)(*(int*)((byte*)dds + 16));
		*(short*)((byte*)gtf_attrib + 22) = (short)(*(int*)((byte*)dds + 20));
		// Width and height are stored as 16-bit values, and depth is stored as 1 for 2D textures.
		// The pitch below is computed from the format byte already written at offset 12, so that
		// byte must be set first.
		uint depth;
		if((uint)(*(int*)((byte*)dds + 24)) > 0)
		{
			depth = (uint)(*(int*)((byte*)dds + 24));
		}
		else
		{
			depth = 1;
		}
		*(short*)((byte*)gtf_attrib + 24) = (short)depth;
	
		*(int*)((byte*)gtf_attrib + 28) = (int) getPitch((byte)(*((byte*) gtf_attrib + 12) & 0x20), dds);
		
		*((sbyte*) gtf_attrib + 26) = 0;
		*((sbyte*) gtf_attrib + 27) = 0;
		*(int*)((byte*)gtf_attrib + 32) = 0;
	}
	
	/// <summary>
	/// Adds the file header and one attribute per texture, then rounds up to 128 bytes unless
	/// packing; e.g. 300 bytes would become 384.
	/// </summary>
	public unsafe static uint getTotalHeaderSize(int fileCount)
	{
		uint totalHeaderSize = 0;

		totalHeaderSize += (uint)sizeof(CellGtfFileHeader);
		totalHeaderSize += (uint)(fileCount * sizeof(CellGtfTextureAttribute));
		
		if(g_FlagPack == 0)
		{
			totalHeaderSize = roundUp( totalHeaderSize, 128 ); 
		}

		return totalHeaderSize;
	}
	
	/// <summary>
	/// Texture data begins right after the headers, so a texture preceded by output_texturesize
	/// bytes of data starts at the header size plus that amount.
	/// </summary>
	public static uint getOffsetToTex(int fileCount, uint output_texturesize)
	{
		uint OffsetToTex = 0;
		
		OffsetToTex = getTotalHeaderSize(fileCount);
		
		OffsetToTex = OffsetToTex + output_texturesize;
		return OffsetToTex;
	}

	/// <summary>
	/// Rounds the address up to a multiple of pad, the same rounding roundUp applies to integers.
	/// </summary>
	public unsafe static byte* alignPointer(byte* x, uint pad)
	{
		return (byte*)((((ulong)x + (ulong)pad - 1) / (ulong)pad) * (ulong)pad);
	}

	/// <summary>
	/// Gives the same sizes as getImageSize: DXT1 takes 8 bytes per 4x4 block, DXT3 and DXT5 take
	/// 16, and other formats take width times height times components. For example, a 5x5 DXT1
	/// image is 2x2 blocks, 32 bytes.
	/// </summary>
	public static int getImageSizePacked(uint w, uint h, uint components, uint format)
	{
		int imageSize = 0;
		if(format == 0x83f1)
		{
			imageSize = (int)(((w + 3)/4) * ((h + 3)/4))*8;
		}
		else if((format > 0x83f1)&&(format <= 0x83f3))
		{
			imageSize = (int)(((w + 3)/4) * ((h + 3)/4))*16;
		}
		else
		{
			imageSize = (int)(w * h * components);
		}
		return imageSize;
	}
	
	/// <summary>
	/// Block counts round up, so any S3TC level smaller than 4x4 still takes one whole block.
	/// </summary>
	public static int getImageSize(uint w, uint h, uint components, uint format)
	{
		int imageSize = 0;
		if(format == 0x83f1)
		{
			imageSize = (int)(((w+3)/4)*((h+3)/4))*8;
		}
		else if((format > 0x83f1)&&(format <= 0x83f3))
		{
			imageSize = (int)(((w+3)/4)*((h+3)/4))*16;
		}
		else
		{
			imageSize = (int)(w*h * components);
		}
		return imageSize;
	}
	
	public static int cellUtilTextureMemorySize(uint width,
	                                            uint height,
	                                            uint depth,
	                                            uint format,
	                                            uint isCubemap)
	{
		return 0;
	}

	#region swizzle
	/// <summary>
	/// Floor log2 found by shifting until n runs out: n = 8 returns 3, and n = 1 and n = 0 both
	/// return 0.
	/// </summary>
	public static uint _log2(uint n)
	{
		uint num = 1;
		while(( n >> (int)num) > 0)
		{
			num = num + 1;
		}
		return num - 1;
	}
	
	/// <summary>
	/// Builds a Morton index by interleaving bits from the lowest up: one bit of u, then v, then p,
	/// each axis dropping out once its log2 count is used. For a 4x4 texture (2, 2, 0), u = 3 and v
	/// = 0 give the bits 1, 0, 1, so the index is 5.
	/// </summary>
	public static uint swizzleIndex(uint u,
	                                uint v,
	                                uint p,
	                                uint log2width,
	                                uint log2height,
	                                uint log2depth)
	{
		uint i = 0;
		uint r = 0;
		
		// do swizzle
		while(((log2width + log2height + log2depth) != 0))
		{
			if(log2width != 0)
			{
				log2width = log2width - 1;
				r = r | (((u & 1) << (int)i));
				u =  u >> 1;
				i = i + 1;
			}
			if(log2height != 0)
			{
				log2height = log2height - 1;
				r = r | (((v & 1)<<(int)i));
				v = v >> 1;
				i = i + 1;
			}
			if(log2depth != 0)
			{
				log2depth = log2depth - 1;
				r = r | ((p &1)<<(int)i);
				p = p >>1;
				i = i + 1;
			}
		}
		return r;
	}


	/// <summary>
	/// Copies each pixel from its row-major source offset to its swizzled offset, one byte at a
	/// time. Width, height and depth need to be powers of two for the swizzled indices to cover the
	/// same range as the source.
	/// </summary>
	public static unsafe void convertLinearToSwizzle(byte* dst_tex,
	                                                 byte* src_tex, 
	                                                 uint width, 
	                                                 uint height, 
	                                                 uint depth, 
	                                                 uint bytesPerPixel)
	{
		uint i;
		uint src_offset = 0;
		uint x;
		uint v;
		uint dst_offset;
		uint z;
		
		uint log2width;
		uint log2height;
		uint log2depth;

		log2width  = _log2(width);
		log2height = _log2(height);
		log2depth  = _log2(depth);

		src_offset      = 0;
		
		uint log2bpp;		// bitshift value for multiplying bytesPerPixel value.
		// Three-byte pixels are treated as four bytes, in both the source and destination offsets.
		if(bytesPerPixel == 3)
		{

			log2bpp = 2;
		}
		else
		{
			log2bpp = _log2(bytesPerPixel);
		}

		for(z = 0; z < depth; z++)
		{
			for(v = 0; v < height; v++)
			{
				for(x = 0; x < width; x++)
				{
					// For pixels of 8 bytes or more, the row index v feeds the lowest interleaved
					// bit instead of x.
					if(log2bpp >= 3)
					{
						dst_offset = swizzleIndex(v, x, z, log2height, log2width, log2depth) << (int) log2bpp;
					}
					else
					{
						dst_offset = swizzleIndex(x, v, z, log2width, log2height, log2depth) << (int) log2bpp;
					}
					// Example: in a 4x4 texture at 4 bytes per pixel, x 1 and v 2 are source pixel
					// 9, byte 36.
					src_offset = ((((z * width) * height) + ((v * width) + x))) <<(int) log2bpp;
	
					byte* s = src_tex + src_offset;
					byte* t = dst_tex + dst_offset;
					uint j = (uint)1 << (int)log2bpp;
					for (i = 0 ; i < j ; i++)
					{
						*((sbyte*) t + (int) i) = *((sbyte*) s + (int) i);
					}
				}// x
			}//y
		}// z
	}
	#endregion
	/// <summary>
	/// The DDS pixel format starts at offset 420; lm turns it into the remap word that
	/// setupTextureHeader stores at offset 16 of the attribute.
	/// </summary>
	public unsafe static uint getRemap(CellUtilDDSTexture* dds)
	{
		return lm( (CellUtilDDSPixelFormat*)((byte*) dds + 420));
	}
	#region helper
	/// <summary>
	/// Counts set bits by testing each of the 32 positions, e.g. 0xF0 gives 4.
	/// </summary>
	public static int countBit(uint bits)
	{
		int index;
		int count = 0;

		for(index = 0; index < 32; index++)
		{
			if(((bits >> index) & 1) != 0)
			{
				count = count + 1;
			}
		}
		
		return count;
	}

	
	/// <summary>
	/// Returns x if it is already a power of two, else the next one up: x = 5 shifts to zero after
	/// 3 steps, giving 8. An x of 0 returns 0.
	/// </summary>
	public static uint toPowOf2(uint x)
	{
		uint pow2;
		if((x & (x - 1)) == 0)
		{
			pow2 = x;
		}
		else
		{
			int log2x = 0;
			while((x >> log2x) != 0)
			{
				log2x = log2x + 1;
			}
			pow2 = (uint)1 << log2x;
		}
		return pow2;
	}
	#endregion
}
