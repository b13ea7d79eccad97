/* Stand-in for the Kriging gridding library that PlotFileViewControl declares (Lib "Kriging"),
 * a native library this machine does not have. It keeps the data points and the grid it is
 * given and estimates each grid node by inverse-distance weighting (power 2) of all the points;
 * the range, variogram model and sill are kept but do not change the estimate, and block
 * kriging is ignored. The calculation runs at once, so it is finished when
 * KrigingCalculateInThread returns.
 * Return codes: 0 done, -1 error, -2 no memory. */
#include <stdlib.h>
#include <string.h>

static double *px, *py, *pz, *gx, *gy, *values;
static int np, nx, ny, finished;
static double range, sillC0, sillC1 = 1.0;
static int model = 1;

static int copy(double **to, const double *from, int n)
{
    free(*to);
    *to = malloc(sizeof(double) * n);
    if (*to == NULL) return -2;
    memcpy(*to, from, sizeof(double) * n);
    return 0;
}

int KrigingCreate(void) { finished = 0; return 0; }

int KrigingDelete(void)
{
    free(px); free(py); free(pz); free(gx); free(gy); free(values);
    px = py = pz = gx = gy = values = NULL;
    np = nx = ny = finished = 0;
    return 0;
}
int KrigingSetBlockKriging(int n) { return 0; }
double KrigingSetRange(double d) { range = d; return range; }
double KrigingGetRange(void) { return range; }
int KrigingSetModel(int n) { model = n; return 0; }
int KrigingGetModel(void) { return model; }
double KrigingSetSill(double c0, double c1) { sillC0 = c0; sillC1 = c1; return 0; }
double KrigingGetSill(double *c0, double *c1) { *c0 = sillC0; *c1 = sillC1; return 0; }

int KrigingSetData(int n, const double *x, const double *y, const double *z)
{
    if (n <= 0) return -1;
    np = n;
    finished = 0;
    return copy(&px, x, n) || copy(&py, y, n) || copy(&pz, z, n) ? -2 : 0;
}

int KrigingSetGridCoordinate(int nX, const double *x, int nY, const double *y)
{
    if (nX <= 0 || nY <= 0) return -1;
    nx = nX;
    ny = nY;
    finished = 0;
    return copy(&gx, x, nX) || copy(&gy, y, nY) ? -2 : 0;
}

int KrigingGetMaxProgressBar(void) { return nx * ny; }
int KrigingGetCurrentProgress(void) { return finished ? nx * ny : 0; }
int KrigingIsFinish(void) { return finished; }

/* Estimates node (i, j) at values[j * nx + i]: columns along x, rows along y. */
int KrigingCalculateInThread(void)
{
    if (np <= 0 || nx <= 0 || ny <= 0) return -1;
    free(values);
    values = malloc(sizeof(double) * nx * ny);
    if (values == NULL) return -2;
    for (int j = 0; j < ny; j++) {
        for (int i = 0; i < nx; i++) {
            double weights = 0, total = 0, exact = 0;
            int hit = 0;
            for (int k = 0; k < np && !hit; k++) {
                double dx = px[k] - gx[i], dy = py[k] - gy[j], squared = dx * dx + dy * dy;
                if (squared < 1e-12) { hit = 1; exact = pz[k]; }
                weights += 1 / squared;
                total += pz[k] / squared;
            }
            values[j * nx + i] = hit ? exact : total / weights;
        }
    }
    finished = 1;
    return 0;
}

int KrigingGetValues(double *v)
{
    if (!finished) return -1;
    memcpy(v, values, sizeof(double) * nx * ny);
    return 0;
}
