/* Stand-in for the game that DropScanner reads, not the game itself: it holds the player's
   position (X, then Y) and a grid of item sprites, an Int32 a cell, in globals that keep fixed
   addresses when it is built with gcc -no-pie -o stubs/game stubs/game.c.
   Usage: stubs/game X Y [x,y,sprite ...]. It prints its process id, the addresses and the two
   offsets that the Settings dialog takes, then waits until it is ended. */
#include <stdio.h>
#include <stdlib.h>
#include <unistd.h>

#define SIZE 64

int player[2];
int sprites[SIZE][SIZE]; /* sprites[y][x]; 0 is no item */

int main(int argc, char **argv)
{
    int i, x, y, sprite;
    if (argc < 3) {
        fprintf(stderr, "usage: %s X Y [x,y,sprite ...]\n", argv[0]);
        return 1;
    }
    player[0] = atoi(argv[1]);
    player[1] = atoi(argv[2]);
    for (i = 3; i < argc; i++)
        if (sscanf(argv[i], "%d,%d,%d", &x, &y, &sprite) == 3 && x >= 0 && x < SIZE && y >= 0 && y < SIZE)
            sprites[y][x] = sprite;
    printf("pid %d\nPlayer X %ld\nisprite %ld\nOffset %ld %ld\n", (int)getpid(), (long)player,
           (long)sprites, (long)sizeof sprites[0][0], (long)sizeof sprites[0]);
    fflush(stdout);
    for (;;)
        pause();
}
