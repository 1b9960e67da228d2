using System;

namespace Infragistics.UltraChart.Core.Util
{
	/// <summary>
	/// A 3D affine transform (rotation/scale part plus an offset). Each operation is applied after
	/// the ones before it, so Translate, Xrot, Scale, Translate runs in that order on a point.
	/// </summary>
	public class Matrix3D
	{
		private float xx = 1, xy, xz, xo;
		private float yx, yy = 1, yz, yo;
		private float zx, zy, zz = 1, zo;
		private float scale = 1;

		public Matrix3D() { }

		/// <summary>Back to the identity.</summary>
		public void Unit()
		{
			xx = yy = zz = 1; xy = xz = xo = yx = yz = yo = zx = zy = zo = 0; scale = 1;
		}

		public void Translate(float x, float y, float z)
		{
			xo += x; yo += y; zo += z;
		}

		public void Scale(float f)
		{
			Scale(f, f, f);
		}

		public void Scale(float xf, float yf, float zf)
		{
			xx *= xf; xy *= xf; xz *= xf; xo *= xf;
			yx *= yf; yy *= yf; yz *= yf; yo *= yf;
			zx *= zf; zy *= zf; zz *= zf; zo *= zf;
			scale *= Math.Max(Math.Abs(xf), Math.Max(Math.Abs(yf), Math.Abs(zf)));
		}

		/// <summary>Turns about the x axis by the given degrees.</summary>
		public void Xrot(double degrees)
		{
			float c = (float)Math.Cos(degrees * Math.PI / 180), s = (float)Math.Sin(degrees * Math.PI / 180);
			float Nyx = yx * c + zx * s, Nyy = yy * c + zy * s, Nyz = yz * c + zz * s, Nyo = yo * c + zo * s;
			float Nzx = zx * c - yx * s, Nzy = zy * c - yy * s, Nzz = zz * c - yz * s, Nzo = zo * c - yo * s;
			yx = Nyx; yy = Nyy; yz = Nyz; yo = Nyo; zx = Nzx; zy = Nzy; zz = Nzz; zo = Nzo;
		}

		/// <summary>Turns about the y axis by the given degrees.</summary>
		public void Yrot(double degrees)
		{
			float c = (float)Math.Cos(degrees * Math.PI / 180), s = (float)Math.Sin(degrees * Math.PI / 180);
			float Nxx = xx * c + zx * s, Nxy = xy * c + zy * s, Nxz = xz * c + zz * s, Nxo = xo * c + zo * s;
			float Nzx = zx * c - xx * s, Nzy = zy * c - xy * s, Nzz = zz * c - xz * s, Nzo = zo * c - xo * s;
			xx = Nxx; xy = Nxy; xz = Nxz; xo = Nxo; zx = Nzx; zy = Nzy; zz = Nzz; zo = Nzo;
		}

		/// <summary>Turns about the z axis by the given degrees.</summary>
		public void Zrot(double degrees)
		{
			float c = (float)Math.Cos(degrees * Math.PI / 180), s = (float)Math.Sin(degrees * Math.PI / 180);
			float Nxx = xx * c - yx * s, Nxy = xy * c - yy * s, Nxz = xz * c - yz * s, Nxo = xo * c - yo * s;
			float Nyx = yx * c + xx * s, Nyy = yy * c + xy * s, Nyz = yz * c + xz * s, Nyo = yo * c + xo * s;
			xx = Nxx; xy = Nxy; xz = Nxz; xo = Nxo; yx = Nyx; yy = Nyy; yz = Nyz; yo = Nyo;
		}

		/// <summary>Scales a length (a radius) by the transform's scale.</summary>
		public float Transform(float length)
		{
			return length * scale;
		}

		/// <summary>Transforms count points stored as x, y, z floats from index start, in place.</summary>
		public void Transform(float[] v, int count)
		{
			for (int i = 0; i < count * 3; i += 3)
			{
				float x = v[i], y = v[i + 1], z = v[i + 2];
				v[i] = x * xx + y * xy + z * xz + xo;
				v[i + 1] = x * yx + y * yy + z * yz + yo;
				v[i + 2] = x * zx + y * zy + z * zz + zo;
			}
		}

		/// <summary>Transforms one point stored as three boxed floats in an instruction list, in place.</summary>
		public void Transform(object[] program, int start)
		{
			Transform(program, start, 1);
		}

		/// <summary>Transforms count points stored as boxed floats in an instruction list, in place.</summary>
		public void Transform(object[] program, int start, int count)
		{
			for (int i = start; i < start + count * 3; i += 3)
			{
				float x = (float)program[i], y = (float)program[i + 1], z = (float)program[i + 2];
				program[i] = x * xx + y * xy + z * xz + xo;
				program[i + 1] = x * yx + y * yy + z * yz + yo;
				program[i + 2] = x * zx + y * zy + z * zz + zo;
			}
		}
	}
}
