using System;

partial class Module
{
	#region DDS Loader

	// load a whole .dds file: DXT1, DXT3, DXT5, 32-bit A8R8G8B8 and X8R8G8B8, 24-bit R8G8B8,
	// and the float FourCCs 113 and 116; with mipmaps, cube maps and volumes
	public static unsafe int loadDDS(sbyte* path, CellUtilDDSTexture* dds)
	{
		_iobuf* fp;
		byte* data;
		int size;
		sbyte* mode = stackalloc sbyte[3];
		mode[0] = (sbyte)'r';
		mode[1] = (sbyte)'b';
		mode[2] = 0;

		fp = fopen(path, mode);
		if(fp == null)
		{
			perror(path);
			return -1;
		}
		fseek(fp, 0, 2);
		size = ftell(fp);
		fseek(fp, 0, 0);
		data = (byte*)malloc((uint)size + 1);
		fread(data, 1, (uint)size, fp);
		fclose(fp);

		memset(dds, 0, (uint)sizeof(CellUtilDDSTexture));

		// "DDS " and a 124-byte header
		if(size < 128 || *(uint*)data != 0x20534444 || *(int*)(data + 4) != 124)
		{
			Console.WriteLine("{0}: not a DDS file", new string(path));
			free(data);
			return -1;
		}

		uint flags   = *(uint*)(data + 8);
		uint caps2   = *(uint*)(data + 112);
		uint pfFlags = *(uint*)(data + 80);
		uint fourCC  = *(uint*)(data + 84);
		uint bits    = *(uint*)(data + 88);

		*(byte**)dds = data + 128;
		*(int*)((byte*)dds + 16) = *(int*)(data + 16);		// width
		*(int*)((byte*)dds + 20) = *(int*)(data + 12);		// height

		// volume: DDSCAPS2_VOLUME with DDSD_DEPTH
		if((caps2 & 0x200000) != 0 && (flags & 0x800000) != 0)
		{
			*(int*)((byte*)dds + 24) = *(int*)(data + 24);
		}

		// mipmaps: DDSD_MIPMAPCOUNT
		if((flags & 0x20000) != 0 && *(int*)(data + 28) > 0)
		{
			*(int*)((byte*)dds + 28) = *(int*)(data + 28);
		}
		else
		{
			*(int*)((byte*)dds + 28) = 1;
		}

		// cube map: DDSCAPS2_CUBEMAP
		if((caps2 & 0x200) != 0)
		{
			*(int*)((byte*)dds + 32) = 6;
		}
		else
		{
			*(int*)((byte*)dds + 32) = 1;
		}

		memcpy((byte*)dds + 420, data + 76, 32);

		uint fmt = 0;
		uint bpp = 0;
		if((pfFlags & 4) != 0)
		{
			// DDPF_FOURCC
			switch(fourCC)
			{
				case 0x31545844: fmt = 0x83f1; break;		// DXT1
				case 0x33545844: fmt = 0x83f2; break;		// DXT3
				case 0x35545844: fmt = 0x83f3; break;		// DXT5
				case 113:        fmt = 113; bpp = 8;  break;	// A16B16G16R16F
				case 116:        fmt = 116; bpp = 16; break;	// A32B32G32R32F
			}
		}
		else if((pfFlags & 0x40) != 0)
		{
			// DDPF_RGB
			if(bits == 32)
			{
				// A8R8G8B8 when DDPF_ALPHAPIXELS with an alpha mask, else X8R8G8B8
				if((pfFlags & 1) != 0 && *(uint*)(data + 104) != 0)
				{
					fmt = 0xC0FFEE;
				}
				else
				{
					fmt = 0xC0FFEF;
				}
				bpp = 4;
			}
			else if(bits == 24)
			{
				fmt = 0xC0FFF3;		// R8G8B8
				bpp = 3;
			}
		}

		if(fmt == 0 || *(int*)((byte*)dds + 28) > 16)
		{
			Console.WriteLine("{0}: unsupported DDS format", new string(path));
			free(data);
			return -1;
		}
		*(int*)((byte*)dds + 8)  = (int)fmt;
		*(int*)((byte*)dds + 12) = (int)bpp;

		// image slots: faces one after another, each with its mipmaps; a volume level holds all its slices
		uint offset = 0;
		uint face;
		int mip;
		for(face = 0; face < (uint)(*(int*)((byte*)dds + 32)); face++)
		{
			uint width  = (uint)(*(int*)((byte*)dds + 16));
			uint height = (uint)(*(int*)((byte*)dds + 20));
			uint depth  = (uint)(*(int*)((byte*)dds + 24));
			if(depth == 0)
			{
				depth = 1;
			}
			for(mip = 0; mip < *(int*)((byte*)dds + 28); mip++)
			{
				*(int*)((byte*)dds + 36 + (int)(face*64) + mip*4) = (int)offset;
				offset += (uint)getImageSizePacked(width, height, bpp, fmt) * depth;
				if(width != 1)
				{
					width = width/2;
				}
				if(height != 1)
				{
					height = height/2;
				}
				if(depth != 1)
				{
					depth = depth/2;
				}
			}
		}

		if(offset > (uint)(size - 128))
		{
			Console.WriteLine("{0}: DDS file is too short", new string(path));
			free(data);
			return -1;
		}
		return 0;
	}

	#endregion

	#region Image Copy

	// 24-bit pixels to 32 bits, the fourth byte a dummy
	public static unsafe void addDummyComponent(byte* dst, byte* src, uint pixels)
	{
		uint i;
		for(i = 0; i < pixels; i++)
		{
			*(dst + i*4)     = *(src + i*3);
			*(dst + i*4 + 1) = *(src + i*3 + 1);
			*(dst + i*4 + 2) = *(src + i*3 + 2);
			*(dst + i*4 + 3) = 0;
		}
	}

	// one image level into dst at offset; image is the level's offset from the texture's image data.
	// Returns the bytes written.
	public static unsafe uint kv(CellUtilDDSTexture* dds,
	                             byte* image,
	                             uint width,
	                             uint height,
	                             uint depth,
	                             uint baseWidth,
	                             byte* dst,
	                             uint offset,
	                             uint dummy_components,
	                             int basePitch)
	{
		byte* src = *(byte**)dds + (long)image;
		byte* dstPtr = dst + offset;
		uint bpp = (uint)(*(int*)((byte*)dds + 12));
		uint pitch;
		uint rowSize;
		uint rows;
		uint y;
		int s3tc = isS3TC(dds);

		if(s3tc != 0)
		{
			// blocks of 4x4 texels, copied by block rows
			uint blockSize;
			if(s3tc == 1)
			{
				blockSize = 8;
			}
			else
			{
				blockSize = 16;
			}
			rowSize = ((width + 3)/4) * blockSize;
			rows = ((height + 3)/4) * depth;
			if(isDimensionPowerOf2(dds) != 0)
			{
				pitch = rowSize;
			}
			else if(g_FlagAlignPitch != 0)
			{
				pitch = g_AlignPitchSize;
			}
			else if(basePitch != 0)
			{
				pitch = ((baseWidth + 3)/4) * blockSize;
			}
			else
			{
				pitch = rowSize;
			}
			for(y = 0; y < rows; y++)
			{
				memcpy(dstPtr + y*pitch, src + y*rowSize, rowSize);
			}
			return pitch * rows;
		}

		if((g_FlagSwizzle != 0) && (isSwizzlable(dds) != 0))
		{
			if(bpp == 3)
			{
				byte* expanded = (byte*)malloc(width * height * depth * 4);
				addDummyComponent(expanded, src, width * height * depth);
				convertLinearToSwizzle(dstPtr, expanded, width, height, depth, bpp);
				free(expanded);
			}
			else
			{
				convertLinearToSwizzle(dstPtr, src, width, height, depth, bpp);
			}
			swapFloatComponents(dstPtr, width * height * depth * bpp, (uint)(*(int*)((byte*)dds + 8)));
			return width * height * depth * dummy_components;
		}

		// linear rows
		if(g_FlagAlignPitch != 0)
		{
			pitch = g_AlignPitchSize;
		}
		else if(basePitch != 0)
		{
			pitch = baseWidth * dummy_components;
		}
		else
		{
			pitch = width * dummy_components;
		}
		rows = height * depth;
		for(y = 0; y < rows; y++)
		{
			if(bpp == 3)
			{
				addDummyComponent(dstPtr + y*pitch, src + y*width*3, width);
			}
			else
			{
				memcpy(dstPtr + y*pitch, src + y*width*bpp, width*bpp);
				swapFloatComponents(dstPtr + y*pitch, width*bpp, (uint)(*(int*)((byte*)dds + 8)));
			}
		}
		return pitch * rows;
	}

	// volume textures, level by level
	public static unsafe uint kx(byte* dst,
	                             CellUtilDDSTexture* dds,
	                             uint dummy_components)
	{
		uint outputSize = 0;
		uint width  = (uint)(*(int*)((byte*)dds + 16));
		uint width2 = width;
		uint height = (uint)(*(int*)((byte*)dds + 20));
		uint depth  = (uint)(*(int*)((byte*)dds + 24));
		int mip_index;

		for(mip_index = 0; mip_index < *(int*)((byte*)dds + 28); mip_index++)
		{
			// a level's slices lie one after another: the whole level at once, so that a swizzle interleaves the depth
			int level = *(int*)((byte*)dds + 36 + mip_index*4);
			outputSize += kv(dds, (byte*)level, width2, height, depth, width, dst, outputSize, dummy_components, 1);
			if(width2 != 1)
			{
				width2 = width2/2;
			}
			if(height != 1)
			{
				height = height/2;
			}
			if(depth != 1)
			{
				depth = depth/2;
			}
		}
		return outputSize;
	}

	// the float formats' components big-endian, as the GTF's reader takes them:
	// 16 bits each for 113, 32 bits each for 116
	public static unsafe void swapFloatComponents(byte* p, uint bytes, uint fmt)
	{
		uint i;
		if(fmt == 113 || fmt == 116)
		{
			swab((sbyte*)p, (sbyte*)p, (int)bytes);
		}
		if(fmt == 116)
		{
			for(i = 0; i < bytes; i += 4)
			{
				swap((uint*)(p + i));
			}
		}
	}

	#endregion

	#region Format

	// the remap word: bits 0-7 take two bits for each of A, R, G, B, naming the byte that
	// holds it; bits 8-15 two bits each again, 2 from that byte, 1 one, 0 zero.
	// A, R, G, B in their own places give 0xAAE4.
	public static unsafe uint lm(CellUtilDDSPixelFormat* pf)
	{
		uint remap = 0;
		uint mask;
		uint select;
		uint mode;
		int channel;
		int masks = countBit(*(uint*)((byte*)pf + 16) | *(uint*)((byte*)pf + 20) |
		                     *(uint*)((byte*)pf + 24) | *(uint*)((byte*)pf + 28));

		for(channel = 0; channel < 4; channel++)
		{
			// A at +28, then R, G, B at +16, +20, +24
			if(channel == 0)
			{
				mask = *(uint*)((byte*)pf + 28);
			}
			else
			{
				mask = *(uint*)((byte*)pf + 12 + channel*4);
			}

			if(countBit(mask) != 0)
			{
				// the byte of the mask's lowest bit
				select = (uint)countBit((mask & ((uint)0 - mask)) - 1) / 8;
				mode = 2;
			}
			else if(masks == 0)
			{
				// no masks (compressed or float): own place
				select = (uint)channel;
				mode = 2;
			}
			else
			{
				// a missing alpha is one, a missing colour zero
				select = (uint)channel;
				if(channel == 0)
				{
					mode = 1;
				}
				else
				{
					mode = 0;
				}
			}
			remap = remap | (select << (channel*2)) | (mode << (8 + channel*2));
		}
		return remap;
	}

	public static byte getGcmFormat(uint format)
	{
		byte gcm;
		switch(format)
		{
			case 0x83f1:   gcm = 0x86; break;	// COMPRESSED_DXT1
			case 0x83f2:   gcm = 0x87; break;	// COMPRESSED_DXT23
			case 0x83f3:   gcm = 0x88; break;	// COMPRESSED_DXT45
			case 0xC0FFEE: gcm = 0x85; break;	// A8R8G8B8
			case 0xC0FFEF:
			case 0xC0FFF3: gcm = 0x9E; break;	// D8R8G8B8
			case 113:      gcm = 0x9A; break;	// W16_Z16_Y16_X16_FLOAT
			case 116:      gcm = 0x9B; break;	// W32_Z32_Y32_X32_FLOAT
			default:       gcm = 0;    break;
		}
		return gcm;
	}

	// row pitch of a linear texture, 0 when swizzled
	public static unsafe uint getPitch(byte linear, CellUtilDDSTexture* dds)
	{
		uint pitch;
		uint width = (uint)(*(int*)((byte*)dds + 16));
		int s3tc = isS3TC(dds);

		if(linear == 0)
		{
			return 0;
		}

		if(g_FlagAlignPitch != 0)
		{
			pitch = g_AlignPitchSize;
		}
		else if(s3tc == 1)
		{
			pitch = ((width + 3)/4) * 8;
		}
		else if(s3tc != 0)
		{
			pitch = ((width + 3)/4) * 16;
		}
		else
		{
			pitch = width * dummyComponents(dds);
		}

		if(g_FlagForcePitch64 != 0)
		{
			pitch = roundUp(pitch, 64);
		}
		return pitch;
	}

	// the pitch settings for one texture: the -a size as given, or with -f the texture's own pitch
	// rounded up to 64, which its rows, its size and its header then share. A volume is counted at
	// its base pitch (getGTFOutputFilesize), so neither applies to it.
	public static unsafe void setTexturePitch(CellUtilDDSTexture* dds, uint option)
	{
		g_AlignPitchSize = g_OriginalAlignPitchSize;
		setConvertOption(option);
		if(*(int*)((byte*)dds + 24) > 0)
		{
			g_FlagAlignPitch = 0;
			g_FlagForcePitch64 = 0;
		}
		else if(g_FlagForcePitch64 != 0)
		{
			g_AlignPitchSize = getPitch(1, dds);
			g_FlagAlignPitch = 1;
		}
	}

	// bytes per output pixel: a 24-bit source gets a dummy fourth byte
	public static unsafe uint dummyComponents(CellUtilDDSTexture* dds)
	{
		uint bpp = (uint)(*(int*)((byte*)dds + 12));
		if(bpp == 3)
		{
			bpp = 4;
		}
		return bpp;
	}

	#endregion

	#region Output

	// convert the textures into one GTF file
	public static unsafe int dds2gtf_output_to_file(sbyte** ddsFilePtr,
	                                                int numberOfTextures,
	                                                sbyte* outputFilePath,
	                                                uint option)
	{
		int i;
		int loaded;
		int ret = 0;
		uint size;
		uint textureSize = 0;
		uint headerSize;
		byte* image = null;
		_iobuf* fp;
		sbyte* mode = stackalloc sbyte[3];
		mode[0] = (sbyte)'w';
		mode[1] = (sbyte)'b';
		mode[2] = 0;

		setConvertOption(option);

		CellUtilDDSTexture* dds = (CellUtilDDSTexture*)malloc((uint)(numberOfTextures * sizeof(CellUtilDDSTexture)));
		CellGtfTextureAttribute* attrib = (CellGtfTextureAttribute*)malloc((uint)(numberOfTextures * sizeof(CellGtfTextureAttribute)));
		CellGtfFileHeader header;
		headerSize = getTotalHeaderSize(numberOfTextures);

		for(loaded = 0; loaded < numberOfTextures; loaded++)
		{
			if(loadDDS(*(ddsFilePtr + loaded), dds + loaded) < 0)
			{
				ret = -1;
				break;
			}
			setTexturePitch(dds + loaded, option);
			if(g_FlagAlignPitch != 0 && testPitch(dds + loaded) > 0)
			{
				Console.WriteLine("{0}: pitch size {1} is smaller than a row", new string(*(ddsFilePtr + loaded)), g_AlignPitchSize);
				loaded++;
				ret = -1;
				break;
			}

			size = getGTFOutputFilesize(dds + loaded, dummyComponents(dds + loaded));
			setupTextureHeader(attrib + loaded, dds + loaded, (uint)loaded,
			                   getOffsetToTex(numberOfTextures, textureSize), size,
			                   (byte)g_FlagSwizzle, (byte)g_FlagUnnormalize);
			if(g_VerboseMode != 0 || g_DetailedVerboseMode != 0)
			{
				Console.WriteLine("{0}: {1}x{2}, {3} mipmaps, {4} bytes", new string(*(ddsFilePtr + loaded)),
				                  *(int*)((byte*)(dds + loaded) + 16), *(int*)((byte*)(dds + loaded) + 20),
				                  *(int*)((byte*)(dds + loaded) + 28), size);
			}
			if(g_DetailedVerboseMode != 0)
			{
				byte* at = (byte*)(attrib + loaded);
				Console.WriteLine("{0}: format 0x{1:x2}, {2} mipmaps, dimension {3}, cube map {4}, remap 0x{5:x4}, depth {6}, pitch {7}, offset {8}",
				                  new string(*(ddsFilePtr + loaded)), *(at + 12), *(at + 13), *(at + 14), *(at + 15),
				                  *(uint*)(at + 16), *(ushort*)(at + 24), *(uint*)(at + 28), *(uint*)(at + 32));
			}

			// each texture starts on a 128-byte boundary, unless packed
			if(g_FlagPack == 0)
			{
				textureSize += alignSize(size, 128);
			}
			else
			{
				textureSize += size;
			}
		}

		if(ret == 0)
		{
			setupFileHeader(&header, 0x02020000, textureSize, (uint)numberOfTextures);

			image = (byte*)malloc(headerSize + textureSize);
			memset(image, 0, headerSize + textureSize);
			for(i = 0; i < numberOfTextures; i++)
			{
				setTexturePitch(dds + i, option);
				convertTexture(image + *(int*)((byte*)(attrib + i) + 4), dds + i, dummyComponents(dds + i));
			}

			memcpy(image, &header, (uint)sizeof(CellGtfFileHeader));
			memcpy(image + sizeof(CellGtfFileHeader), attrib, (uint)(numberOfTextures * sizeof(CellGtfTextureAttribute)));
			headerAttribEndianSwap((CellGtfFileHeader*)image, (CellGtfTextureAttribute*)(image + sizeof(CellGtfFileHeader)));
			if(g_DebugDump != 0)
			{
				// the header as it is written: file header and attributes, 16 bytes to a line
				int dumpSize = sizeof(CellGtfFileHeader) + numberOfTextures * sizeof(CellGtfTextureAttribute);
				for(i = 0; i < dumpSize; i++)
				{
					if(i % 16 == 15 || i == dumpSize - 1)
					{
						Console.WriteLine("{0:x2}", *(image + i));
					}
					else
					{
						Console.Write("{0:x2} ", *(image + i));
					}
				}
			}

			fp = fopen(outputFilePath, mode);
			if(fp == null)
			{
				perror(outputFilePath);
				ret = -1;
			}
			else
			{
				fwrite(image, 1, headerSize + textureSize, fp);
				fclose(fp);
			}
			free(image);
		}

		if(ret < 0 && g_ErrorReport != 0)
		{
			Console.WriteLine("{0}: not written", new string(outputFilePath));
		}
		for(i = 0; i < loaded; i++)
		{
			free(*(byte**)(dds + i) - 128);
		}
		free(attrib);
		free(dds);
		return ret;
	}

	#endregion
}
