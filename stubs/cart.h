/*
 * Stand-in for the PIC32 USB cartridge reader and its DLL (PIC32USB.dll), which can't be had here.
 * It emulates the reader's bus and one Game Boy cartridge; see README.md.
 * This header is shared by the core (pic32usb.c) and the cartridge files (gbm.c, mmm01.c, mbc6.c, flash.c).
 */
#ifndef CART_H
#define CART_H
#include <stdint.h>
#include <stddef.h>

/* A cartridge as the core sees it.  The core calls read/write only when the bus allows it:
 * read  with /RD asserted and the data bus set to input (for 0xA000-0xBFFF also /CS);
 * write with /WR asserted (for 0xA000-0xBFFF also /CS).  reset: /RST held.  save: at DLL_USB_CLOSE. */
typedef struct {
    uint8_t (*read)(uint16_t addr);
    void (*write)(uint16_t addr, uint8_t data);
    void (*reset)(void);
    void (*save)(void);
} mapper_t;

/* Whole-file helpers of the core: load returns 0 on success (buffer malloc'ed), save writes size bytes. */
int load_file(const char *path, uint8_t **buf, size_t *size);
int save_file(const char *path, const uint8_t *buf, size_t size);
/* Loads "<path><suffix>" into a new buffer of exactly size bytes, 0xFF where the file is short or absent. */
uint8_t *load_side(const char *path, const char *suffix, size_t size);
void save_side(const char *path, const char *suffix, const uint8_t *buf, size_t size);

/* Cartridge kinds; each returns NULL when the image isn't its kind.  img/size: the whole file. */
const mapper_t *gbm_init(const char *path, uint8_t *img, size_t size);   /* *.gbm */
const mapper_t *mmm01_init(const char *path, uint8_t *img, size_t size); /* MMM01 header in the last 32 KiB */
const mapper_t *mbc6_init(const char *path, uint8_t *img, size_t size);  /* header 0x147 = 0x20 */
const mapper_t *plain_init(const char *path, uint8_t *img, size_t size); /* every other ROM image */

/* JEDEC flash with a 256-byte hidden sector (GB Memory: C2 89, MBC6: C2 81).  addr: chip address. */
typedef struct {
    uint8_t *data;       /* size bytes */
    size_t size;
    uint8_t hidden[256];
    uint8_t maker, device;
    int state;           /* command-cycle state, private to flash.c */
    int mode;            /* 0 array read, else ID / hidden read; private to flash.c */
} flash_t;
uint8_t flash_read(flash_t *f, uint32_t addr);
void flash_write(flash_t *f, uint32_t addr, uint8_t data);

#endif
