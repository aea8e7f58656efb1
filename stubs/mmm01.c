/*
 * Stand-in for the PIC32 USB cartridge reader and its DLL (PIC32USB.dll), which can't be had here.
 * This file emulates an MMM01 cartridge (the multicart mapper); see README.md
 * (section "MMM01") for the register model chosen.
 */
#include <stdlib.h>
#include <string.h>
#include "cart.h"

static char *img_path;
static uint8_t *rom, *ram;
static size_t rom_size, ram_size;
static int dirty;     /* save RAM written since INIT */

/* Registers.  Bits marked "unmapped only" in the chip's documentation are fixed once mapped is set. */
static int mapped;    /* 0x0000 bit 6 */
static int ram_en;    /* 0x0000 bits 3-0 == 0x0A */
static int ram_mask;  /* 0x0000 bits 5-4: RAM bank low bits fixed after mapping */
static int rom_low;   /* 0x2000 bits 4-0: ROM bank RA18-RA14 */
static int rom_mid;   /* 0x2000 bits 6-5: RA20-RA19, unmapped only */
static int ram_low;   /* 0x4000 bits 1-0: RAM bank AA14-AA13 */
static int ram_high;  /* 0x4000 bits 3-2: AA16-AA15, unmapped only */
static int rom_high;  /* 0x4000 bits 5-4: RA22-RA21, unmapped only */
static int rom_mask;  /* 0x6000 bits 5-2: ROM bank bits 4-1 (RA18-RA15) fixed after mapping, unmapped only */

static void mmm01_reset(void)
{
    mapped = ram_en = ram_mask = rom_low = rom_mid = ram_low = ram_high = rom_high = rom_mask = 0;
}

static uint32_t ram_addr(uint16_t addr)
{
    return ((uint32_t)((ram_high << 2) | ram_low) << 13 | (addr & 0x1FFF)) % ram_size;
}

static uint8_t mmm01_read(uint16_t addr)
{
    if (addr < 0x8000) {
        uint32_t off;
        if (!mapped) {
            off = 0x7F8000u | addr;             /* RA22-RA15 forced high: the last 32 KiB */
        } else {
            int fixed = rom_mask << 1, low = rom_low;
            if (addr < 0x4000)
                low &= fixed;                   /* the game's bank 0 */
            else if ((low & ~fixed & 0x1F) == 0)
                low |= 1;                       /* bank 0 reads as 1, on the bits not fixed */
            off = (uint32_t)(rom_high << 7 | rom_mid << 5 | low) << 14 | (addr & 0x3FFF);
        }
        return rom[off % rom_size];
    }
    if (addr >= 0xA000 && addr < 0xC000 && ram_en && ram_size)
        return ram[ram_addr(addr)];
    return 0xFF;
}

static void mmm01_write(uint16_t addr, uint8_t data)
{
    int fixed;
    if (addr >= 0xA000 && addr < 0xC000) {
        if (ram_en && ram_size) {
            ram[ram_addr(addr)] = data;
            dirty = 1;
        }
        return;
    }
    switch (addr >> 13) {
    case 0:
        ram_en = (data & 0x0F) == 0x0A;
        if (!mapped) {
            ram_mask = (data >> 4) & 3;
            mapped = (data >> 6) & 1;
        }
        break;
    case 1:
        fixed = mapped ? rom_mask << 1 : 0;
        rom_low = (rom_low & fixed) | (data & 0x1F & ~fixed);
        if (!mapped)
            rom_mid = (data >> 5) & 3;
        break;
    case 2:
        fixed = mapped ? ram_mask : 0;
        ram_low = (ram_low & fixed) | (data & 3 & ~fixed);
        if (!mapped) {
            ram_high = (data >> 2) & 3;
            rom_high = (data >> 4) & 3;
        }
        break;
    case 3:
        if (!mapped)
            rom_mask = (data >> 2) & 0x0F;
        break;
    }
}

static void mmm01_save(void)
{
    if (dirty)
        save_side(img_path, ".sav", ram, ram_size);
}

static const mapper_t mmm01 = { mmm01_read, mmm01_write, mmm01_reset, mmm01_save };

const mapper_t *mmm01_init(const char *path, uint8_t *img, size_t size)
{
    static const size_t ram_sizes[] = { 0, 0x800, 0x2000, 0x8000, 0x20000, 0x10000 };
    const uint8_t *h;
    int logo = 0, i;
    if (size < 0x8000)
        return NULL;
    h = img + size - 0x8000;                    /* the menu's header, in the last 32 KiB */
    for (i = 0x104; i <= 0x133; i++)
        logo += h[i];
    if (logo != 0x1546 || h[0x147] < 0x0B || h[0x147] > 0x0D)
        return NULL;
    rom = img;
    rom_size = size;
    ram_size = h[0x149] < 6 ? ram_sizes[h[0x149]] : 0;
    free(img_path);
    free(ram);
    img_path = strdup(path);
    ram = ram_size ? load_side(path, ".sav", ram_size) : NULL;
    dirty = 0;
    mmm01_reset();
    return &mmm01;
}
