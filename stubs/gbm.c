/*
 * Stand-in for the PIC32 USB cartridge reader and its DLL (PIC32USB.dll), which can't be had here.
 * This file: the GB Memory cartridge (*.gbm: 1 MiB flash, 128 KiB SRAM, 256-byte hidden sector,
 * optionally the 16-byte trailer of the program's backup file).  The mapper's command ports and
 * mapping are described in README.md ("GB Memory").
 */
#include <stdlib.h>
#include <string.h>
#include "cart.h"

#define FLASH_SIZE 0x100000
#define SRAM_SIZE 0x20000
#define IMAGE_SIZE (FLASH_SIZE + SRAM_SIZE + 256)

static char *g_path;
static uint8_t *img, *orig, *sram;
static size_t img_size;
static flash_t fl;

static uint8_t port[32];                  /* 0x0120-0x013F */
static int unlocked, write_en, write_line;
static uint32_t rom_base, rom_banks, sram_base;
static int type;                          /* MBC of the mapping: 1 MBC1, 2 MBC2, 3 MBC3, else MBC5-style */
static int ram_en, rom_bank, ram_bank, mode;

static void map_all(void)
{
    rom_base = 0; rom_banks = FLASH_SIZE / 0x4000; sram_base = 0; type = 5;
}

/* entry n of the hidden sector's table: mode (MBC 7-5, ROM size 4-2, SRAM size 1-0), ROM offset
 * in 32 KiB units (bit 7 a flag), SRAM offset in 2 KiB units */
static void map_entry(int n)
{
    const uint8_t *e = fl.hidden + n * 3;
    uint32_t size = 0x8000u << (e[0] >> 2 & 7);
    if (size > FLASH_SIZE) size = FLASH_SIZE;
    type = e[0] >> 5;
    rom_base = (e[1] & 0x7F) * 0x8000u % FLASH_SIZE;
    rom_banks = size / 0x4000;
    sram_base = e[2] * 0x800u;
}

/* chip address of a bus address in 0x0000-0x7FFF */
static uint32_t chip_addr(uint16_t a)
{
    uint32_t bank;
    if (a < 0x4000) bank = (type == 1 && mode) ? (ram_bank & 3) << 5 : 0;
    else bank = type == 1 ? ((ram_bank & 3) << 5 | rom_bank) : rom_bank;
    return (rom_base + (bank & (rom_banks - 1)) * 0x4000 + (a & 0x3FFF)) % FLASH_SIZE;
}

static uint8_t *sram_cell(uint16_t a)
{
    uint32_t off;
    if (type == 2) off = a & 0x1FF;
    else off = (type == 1 ? (mode ? ram_bank & 3 : 0) : ram_bank) * 0x2000u + (a - 0xA000);
    return &sram[(sram_base + off) % SRAM_SIZE];
}

static void run_command(void)
{
    uint8_t c = port[0];
    if (c == 0x09) {
        if (port[1] == 0xAA && port[2] == 0x55) unlocked = 1;
        return;
    }
    if (!unlocked) return;
    if (c == 0x0A) { if (port[5] == 0x62 && port[6] == 0x04) write_en = 1; }
    else if (c == 0x10) write_line = 1;
    else if (c == 0x11) write_line = 0;
    else if (c == 0x0F) {
        uint16_t a = (uint16_t)(port[5] << 8 | port[6]);
        if (write_en && write_line && a < 0x8000) flash_write(&fl, chip_addr(a), port[7]);
    }
    else if (c == 0x04) map_all();
    else if (c >= 0xC0) map_entry(c - 0xC0);
    else if (c == 0x08) unlocked = 0;
}

static uint8_t gbm_read(uint16_t a)
{
    if (a < 0x8000) return flash_read(&fl, chip_addr(a));
    if (!ram_en) return 0xFF;
    return type == 2 ? (*sram_cell(a) | 0xF0) : *sram_cell(a);
}

static void gbm_write(uint16_t a, uint8_t v)
{
    if (a >= 0x0120 && a <= 0x013F) {
        port[a - 0x0120] = v;
        if (a == 0x013F && v == 0xA5) run_command();
        if (unlocked) return;
    }
    if (type == 2 && a < 0x4000) {
        if (a & 0x100) rom_bank = (v & 0x0F) ? (v & 0x0F) : 1;
        else ram_en = (v & 0x0F) == 0x0A;
    } else if (a < 0x2000) ram_en = (v & 0x0F) == 0x0A;
    else if (a < 0x4000) {
        if (type == 1) rom_bank = (v & 0x1F) ? (v & 0x1F) : 1;
        else if (type == 3) rom_bank = (v & 0x7F) ? (v & 0x7F) : 1;
        else if (a < 0x3000) rom_bank = (rom_bank & 0x100) | v;
        else rom_bank = (rom_bank & 0xFF) | (v & 1) << 8;
    } else if (a < 0x6000) ram_bank = v & 0x0F;
    else if (a < 0x8000) mode = v & 1;
    else if (a >= 0xA000 && a < 0xC000 && ram_en) *sram_cell(a) = type == 2 ? (v & 0x0F) : v;
}

/* /RST: the MBC registers and the port state; the mapping stays (it changes only by command or power) */
static void gbm_reset(void)
{
    ram_en = ram_bank = mode = 0;
    rom_bank = 1;
    unlocked = write_en = write_line = 0;
}

static void gbm_save(void)
{
    memcpy(img + FLASH_SIZE + SRAM_SIZE, fl.hidden, 256);
    if (memcmp(img, orig, img_size) == 0) return;
    save_file(g_path, img, img_size);
    memcpy(orig, img, img_size);
}

static const mapper_t gbm = { gbm_read, gbm_write, gbm_reset, gbm_save };

const mapper_t *gbm_init(const char *path, uint8_t *file, size_t size)
{
    free(img); free(orig); free(g_path);
    img_size = size >= IMAGE_SIZE + 16 ? IMAGE_SIZE + 16 : IMAGE_SIZE;
    img = malloc(img_size);
    memset(img, 0xFF, img_size);
    memcpy(img, file, size < img_size ? size : img_size);
    free(file);
    orig = malloc(img_size);
    memcpy(orig, img, img_size);
    g_path = strdup(path);
    sram = img + FLASH_SIZE;
    fl.data = img;
    fl.size = FLASH_SIZE;
    memcpy(fl.hidden, img + FLASH_SIZE + SRAM_SIZE, 256);
    fl.maker = 0xC2;
    fl.device = 0x89;
    fl.state = fl.mode = 0;
    memset(port, 0, sizeof port);
    gbm_reset();
    map_entry(0);
    return &gbm;
}
