/*
 * Turns the command line into the converter block and option globals, then runs the conversion.
 * Main builds a C-style argv; initConverter hands it to kj, which copies the input names and
 * collects switch bits. convert then calls kp to check the inputs and choose the output path, and
 * ks frees the copied names when either step fails. The globals hold the flags that
 * setConvertOption derives from the same bits.
 */
using System;
using System.Runtime.InteropServices;

partial class Module
{
	#region Globals

	// set by setConvertOption
	public static int g_FlagSwizzle;
	/// <summary>
	/// Nonzero drops the 128-byte padding of headers and faces and writes the 'PACK' tag in the
	/// file header.
	/// </summary>
	public static int g_FlagPack;
	public static int g_FlagUnnormalize;
	public static int g_VerboseMode;
	public static int g_DetailedVerboseMode;
	public static int g_ErrorReport;
	public static int g_FlagForcePitch64;
	/// <summary>
	/// When set, getGTFOutputFilesize sizes linear and non-power-of-two S3TC rows with
	/// g_AlignPitchSize instead of the width.
	/// </summary>
	public static int g_FlagAlignPitch;
	public static int g_DebugDump;

	// set by dds2gtf_set_pitch_size
	public static uint g_AlignPitchSize;
	/// <summary>
	/// Keeps the size last given to dds2gtf_set_pitch_size after setConvertOption clears
	/// g_AlignPitchSize.
	/// </summary>
	public static uint g_OriginalAlignPitchSize;

	#endregion

	#region Command Line

	/// <summary>
	/// Each single-letter switch listed here sets the option bit that kj assigns to it.
	/// </summary>
	public static void printUsage()
	{
		Console.WriteLine("usage: dds2gtf [options] input.dds [input2.dds ...]");
		Console.WriteLine("  -o <file>   output file (default: the first input as .gtf)");
		Console.WriteLine("  -s          swizzle");
		Console.WriteLine("  -e          error report");
		Console.WriteLine("  -v          verbose");
		Console.WriteLine("  -d          debug dump");
		Console.WriteLine("  -u          unnormalize");
		Console.WriteLine("  -p          pack, no 128 byte alignment");
		Console.WriteLine("  -V          detailed verbose");
		Console.WriteLine("  -a <digits> align pitch to the given size");
		Console.WriteLine("  -f          force pitch to a multiple of 64");
	}

	// parse the command line into the converter: < 0 on an unknown switch, no input or an output path too long
	public static unsafe int kj(GTFConverter* converter, int argc, sbyte** argv)
	{
		int i;
		sbyte* arg;
		sbyte* p;
		uint option = 0;

		// argv[0] is the program name, so parsing starts at 1.
		for(i = 1; i < argc; i++)
		{
			arg = *(argv + i);
			// Any argument not starting with '-' is an input: strdup copies it into the next slot
			// of the table at byte 516, and the count at 262664 grows; ks later frees these
			// copies.
			if(*arg != '-')
			{
				// input file into the table
				*((sbyte**)((sbyte*)converter + 516) + *(int*)((sbyte*)converter + 262664)) = strdup(arg);
				*(int*)((sbyte*)converter + 262664) = *(int*)((sbyte*)converter + 262664) + 1;
				continue;
			}

			// A switch must be exactly one character after '-', so "-" and "-sv" are both
			// rejected.
			if(*(arg + 1) == 0 || *(arg + 2) != 0)
			{
				printUsage();
				return -1;
			}

			switch((char)*(arg + 1))
			{
				case 'o':
					// -o and -a consume the next argument, which must exist.
					if(i + 1 >= argc)
					{
						printUsage();
						return -1;
					}
					i++;
					if(setOutputFilePath(converter, *(argv + i)) < 0)
					{
						return -1;
					}
					break;
				case 's': option = option | 1;   break;
				case 'e': option = option | 2;   break;
				case 'v': option = option | 4;   break;
				case 'd': option = option | 8;   break;
				case 'u': option = option | 16;  break;
				case 'p': option = option | 32;  break;
				case 'V': option = option | 64;  break;
				case 'f': option = option | 256; break;
				case 'a':
					// pitch size, given as digits
					if(i + 1 >= argc || **(argv + i + 1) == 0)
					{
						printUsage();
						return -1;
					}
					i++;
					// Every character must be a digit, so "-a 64" sets the pitch field to 64 and
					// bit 128, while "-a 6x" is rejected.
					for(p = *(argv + i); *p != 0; p++)
					{
						if(isDigit(*p) == 0)
						{
							printUsage();
							return -1;
						}
					}
					*(int*)((sbyte*)converter + 262660) = atoi(*(argv + i));
					option = option | 128;
					break;
				default:
					printUsage();
					return -1;
			}
		}

		*(int*)((sbyte*)converter + 512) = (int)option;

		// The option bits are stored only once the whole line parses; with no input at all the
		// call fails.
		if(*(int*)((sbyte*)converter + 262664) == 0)
		{
			printUsage();
			return -1;
		}
		return 0;
	}

	// release the input file names that kj took
	public static unsafe void ks(GTFConverter* converter)
	{
		int i;
		// Resetting the count afterwards makes a second call free nothing.
		for(i = 0; i < *(int*)((sbyte*)converter + 262664); i++)
		{
			free(*((sbyte**)((sbyte*)converter + 516) + i));
		}
		*(int*)((sbyte*)converter + 262664) = 0;
	}

	// check the inputs and settle the output path before converting: < 0 with a message
	public static unsafe int kp(GTFConverter* converter)
	{
		int i;
		_iobuf* fp;
		sbyte** table = (sbyte**)((sbyte*)converter + 516);
		sbyte* mode = stackalloc sbyte[3];
		mode[0] = (sbyte)'r';
		mode[1] = (sbyte)'b';
		mode[2] = 0;

		// Each input is opened read-only in binary mode and closed at once, only to prove it can
		// be read; perror reports the path together with the C runtime error.
		for(i = 0; i < *(int*)((sbyte*)converter + 262664); i++)
		{
			fp = fopen(*(table + i), mode);
			if(fp == null)
			{
				perror(*(table + i));
				return -1;
			}
			fclose(fp);
		}

		// An empty output path means no -o was given.
		if(*((sbyte*)converter + 255) == 0)
		{
			// the first input with its extension changed to .gtf
			sbyte* input = *table;
			uint length = strlen(input);
			uint dot = length;
			uint n;
			// dot ends at the last '.' after the last separator, otherwise at the end of the name.
			// "dir/tex.dds" keeps "dir/tex", giving "dir/tex.gtf", but "dir.v/tex" keeps all of
			// it, giving "dir.v/tex.gtf".
			for(n = 0; n < length; n++)
			{
				if(*(input + n) == '.')
				{
					dot = n;
				}
				else if(*(input + n) == '/' || *(input + n) == '\\')
				{
					dot = length;
				}
			}
			// The result needs dot bytes plus ".gtf" and a NUL, and the field holds 257 bytes.
			if(dot + 5 > 257)
			{
				Console.WriteLine("dds2gtf: output file path too long");
				return -1;
			}
			sbyte* output = (sbyte*)converter + 255;
			memcpy(output, input, dot);
			*(output + dot) = (sbyte)'.';
			*(output + dot + 1) = (sbyte)'g';
			*(output + dot + 2) = (sbyte)'t';
			*(output + dot + 3) = (sbyte)'f';
			*(output + dot + 4) = 0;
		}
		return 0;
	}

	#endregion

	// the arguments as a C argv, then initConverter and convert
	public static unsafe void Main(string[] args)
	{
		int i;
		// argc counts the program name placed in argv[0], matching the C convention kj expects.
		int argc = args.Length + 1;
		sbyte** argv = (sbyte**)malloc((uint)(argc * sizeof(sbyte*)));

		*argv = (sbyte*)Marshal.StringToHGlobalAnsi("dds2gtf");
		for(i = 1; i < argc; i++)
		{
			// fopen takes the path as it is: a Windows path's '\' becomes this platform's separator
			*(argv + i) = (sbyte*)Marshal.StringToHGlobalAnsi(args[i - 1].Replace('\\', System.IO.Path.DirectorySeparatorChar));
		}

		GTFConverter* converter = (GTFConverter*)malloc((uint)sizeof(GTFConverter));
		// This overload clears the pitch field, which the parsing overload does not touch, so it
		// must run first.
		initConverter(converter);
		initConverter(converter, argc, argv);
		convert(converter);
	}
}
