/*
 * Stand-in for the PIC32 USB cartridge reader and its DLL (PIC32USB.dll), which can't be had here.
 * This file emulates an MBC6 cartridge: ROM, 32 KiB RAM and a 1 MiB flash (C2 81) with its hidden sector;
 * see README.md (section "MBC6") for the register model chosen.
 */
#include <stdlib.h>
#include <string.h>
#include "cart.h"

#define RAM_SIZE 0x8000
#define FL_SIZE 0x100000

static char *img_path;
static uint8_t *rom, *ram, *fla;   /* fla: the .fla file, 1 MiB flash then the 256-byte hidden sector */
static size_t rom_size;
static flash_t fl;
static int ram_dirty, fl_dirty;    /* written since INIT */

/* Registers: index 0 = bank A (0x4000 ROM/flash, 0xA000 RAM), 1 = bank B (0x6000, 0xB000). */
static int ram_en, ram_bank[2], bank[2], flash_sel[2], fl_en, fl_we;

static void mbc6_reset(void)
{
    ram_en = fl_en = fl_we = 0;
    ram_bank[0] = ram_bank[1] = bank[0] = bank[1] = flash_sel[0] = flash_sel[1] = 0;
}

static uint32_t bank_addr(uint16_t addr)
{
    return (uint32_t)bank[(addr >> 13) & 1] << 13 | (addr & 0x1FFF);
}

static uint8_t mbc6_read(uint16_t addr)
{
    int b = (addr >> 13) & 1;
    if (addr < 0x4000)
        return rom[addr % rom_size];
    if (addr < 0x8000) {
        if (!flash_sel[b]) return rom[bank_addr(addr) % rom_size];
        return fl_en ? flash_read(&fl, bank_addr(addr)) : 0xFF;
    }
    if (addr >= 0xA000 && ram_en)
        return ram[ram_bank[(addr >> 12) & 1] << 12 | (addr & 0xFFF)];
    return 0xFF;
}

static void mbc6_write(uint16_t addr, uint8_t data)
{
    if (addr < 0x0400) ram_en = data == 0x0A;
    else if (addr < 0x0800) ram_bank[0] = data & 7;
    else if (addr < 0x0C00) ram_bank[1] = data & 7;
    else if (addr < 0x1000) { if (fl_we) fl_en = data & 1; }   /* takes effect only while 0x1000 bit 0 is set */
    else if (addr < 0x2000) fl_we = data & 1;
    else if (addr < 0x4000) {
        int b = (addr >> 12) & 1;
        if (addr & 0x0800) flash_sel[b] = (data & 0x08) != 0;
        else bank[b] = data & 0x7F;
    } else if (addr < 0x8000) {
        if (flash_sel[(addr >> 13) & 1] && fl_en && fl_we) {
            flash_write(&fl, bank_addr(addr), data);
            fl_dirty = 1;
        }
    } else if (addr >= 0xA000 && ram_en) {
        ram[ram_bank[(addr >> 12) & 1] << 12 | (addr & 0xFFF)] = data;
        ram_dirty = 1;
    }
}

static void mbc6_save(void)
{
    if (fl_dirty) {
        memcpy(fla + FL_SIZE, fl.hidden, 256);
        save_side(img_path, ".fla", fla, FL_SIZE + 256);
    }
    if (ram_dirty) save_side(img_path, ".sav", ram, RAM_SIZE);
}

static const mapper_t mbc6_mapper = { mbc6_read, mbc6_write, mbc6_reset, mbc6_save };

const mapper_t *mbc6_init(const char *path, uint8_t *img, size_t size)
{
    if (size < 0x150 || img[0x147] != 0x20) return NULL;
    free(img_path); free(ram); free(fla);
    img_path = strdup(path);
    rom = img;
    rom_size = size;
    ram = load_side(path, ".sav", RAM_SIZE);
    fla = load_side(path, ".fla", FL_SIZE + 256);
    memset(&fl, 0, sizeof fl);
    fl.data = fla;
    fl.size = FL_SIZE;
    memcpy(fl.hidden, fla + FL_SIZE, 256);
    fl.maker = 0xC2;
    fl.device = 0x81;
    ram_dirty = fl_dirty = 0;
    mbc6_reset();
    return &mbc6_mapper;
}
